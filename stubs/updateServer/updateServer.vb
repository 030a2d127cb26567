' Stand-in for Direct Reminder's update server (www.updates.example), which is not in the project.
' It serves the two addresses the update check (frmConfig.doCheck) reads, from the files under
' "files" beside it: /versions/curversion.msi (the newest version number, above the program's) and
' /versionupdate/drvoice.msi (a placeholder update package).
' Start: mono updateServer.exe [prefix]; the prefix defaults to http://www.updates.example:80/, which
' listens on the address that www.updates.example resolves to (127.0.0.1 with the hosts entry the
' README gives). Ctrl+C ends it.
Imports System.IO
Imports System.Net
Imports System.Threading

Public Module updateServer

    Sub Main(ByVal args() As String)
        Dim prefix As String = "http://www.updates.example:80/"
        If args.Length > 0 Then
            prefix = args(0)
        End If
        Start(prefix)
        Console.WriteLine("updateServer: serving " & filesFolder() & " at " & prefix)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Listens at prefix and answers each request with the file under "files" that its path names
    ''' (404 when there is none), on a background thread; Stop on the listener returned ends it.
    ''' </summary>
    Public Function Start(ByVal prefix As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim server As New Thread(Sub() serve(listener))
        server.IsBackground = True
        server.Start()
        Return listener
    End Function

    ''' <summary>The "files" folder beside updateServer.exe (or beside a test that loads it).</summary>
    Private Function filesFolder() As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files")
    End Function

    Private Sub serve(ByVal listener As HttpListener)
        Dim root As String = filesFolder()
        Do While listener.IsListening
            Dim context As HttpListenerContext = Nothing
            Try
                context = listener.GetContext()
            Catch ex As Exception
                ' Stop ends GetContext.
                Exit Do
            End Try
            Try
                Dim fileName As String = Path.Combine(root, context.Request.Url.AbsolutePath.TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
                Console.WriteLine("updateServer: " & context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath)
                If File.Exists(fileName) Then
                    Dim content() As Byte = File.ReadAllBytes(fileName)
                    context.Response.ContentLength64 = content.Length
                    context.Response.OutputStream.Write(content, 0, content.Length)
                Else
                    context.Response.StatusCode = 404
                End If
                context.Response.Close()
            Catch ex As Exception
                Console.WriteLine("updateServer: " & ex.Message)
            End Try
        Loop
    End Sub

End Module
