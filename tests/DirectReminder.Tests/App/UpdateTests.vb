Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports DirectReminder
Imports Xunit

''' <summary>
''' Help > Update against the update server stand-in (stubs/updateServer) on this machine: a proxy
''' setting points the program's www.updates.example at it, so no hosts entry and no port 80 are
''' needed.
''' </summary>
Public Class UpdateTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Fact>
    Public Sub FindsTheNewerVersionAndDownloadsItIntoTheProgramFolder()
        Dim form As frmDirectReminder = AppHarness.Main()
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim server As HttpListener = updateServer.updateServer.Start("http://www.updates.example:" & port & "/")
        Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("http://localhost:" & port & "/")
        ' The update goes into the program's folder, wherever the current folder is.
        Dim startFolder As String = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(TestEnv.NewFolder())
        Dim question As String
        Try
            AppHarness.Post(Sub() form.UpdateToolStripMenuItem.PerformClick())
            question = AppHarness.CloseMessageBox(DialogResult.Yes)
            Assert.True(AppHarness.WaitUntil(Function() File.Exists(Path.Combine(AppHarness.ProgramFolder, "drupdate.dru"))))
        Finally
            ' No drupdate.exe here: stop the wait for it, which would run it and end the program.
            AppHarness.Ui(Sub() CType(GetType(frmDirectReminder).GetField("setOptions", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), frmConfig).tmrUpdate.Enabled = False)
            Directory.SetCurrentDirectory(startFolder)
            WebRequest.DefaultWebProxy = proxy
            server.Stop()
        End Try

        Dim files As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files")
        Dim version As String = File.ReadAllText(Path.Combine(files, "versions", "curversion.msi"))
        Assert.Contains(version(0) & "." & version(1) & "." & version(2), question)
        Assert.Equal(File.ReadAllBytes(Path.Combine(files, "versionupdate", "drvoice.msi")), File.ReadAllBytes(Path.Combine(AppHarness.ProgramFolder, "drupdate.dru")))
    End Sub
End Class
