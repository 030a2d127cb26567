Imports System.IO
Imports System.Linq
Imports Xunit

' The tests share Shared state of the programs (settings, registry, timers): one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives the tests their own registry (MONO_REGISTRY_PATH, read by Mono at the first registry
''' access) and their own temporary folders, so they start clean and leave the machine alone.
''' Every test class calls Init in its constructor, before it touches the registry.
''' </summary>
Friend Module TestEnv
    Private m_root As String

    Friend Function Init() As String
        If m_root Is Nothing Then
            m_root = Path.Combine(Path.GetTempPath(), "drtests-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(m_root)
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(m_root, "registry"))
        End If
        Return m_root
    End Function

    ''' <summary>A new empty folder under the run's own temporary folder.</summary>
    Friend Function NewFolder() As String
        Dim dir As String = Path.Combine(Init(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>The visible windows of this display whose name fits.</summary>
    Friend Function Windows(ByVal name As String) As String()
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name """ & name & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim found As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return found.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>A window whose name fits that was not there before (waiting up to 40 s).</summary>
    Friend Function NewWindow(ByVal name As String, ByVal before() As String) As String
        Dim until As Date = Now.AddSeconds(40)
        Do
            Dim found As String = Windows(name).Except(before).FirstOrDefault()
            If found IsNot Nothing Or Now > until Then Return found
            Threading.Thread.Sleep(200)
        Loop
    End Function

    ''' <summary>Presses Return in that window (a message box's OK).</summary>
    Friend Sub PressReturn(ByVal window As String)
        Process.Start("xdotool", "windowfocus --sync " & window & " key Return").WaitForExit()
    End Sub
End Module
