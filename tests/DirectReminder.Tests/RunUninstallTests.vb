Imports System.IO
Imports Microsoft.Win32
Imports Xunit

''' <summary>runUninstall's job: it copies uninstall.exe to Temp as UninstallDR.exe, deletes the original and runs the copy.</summary>
Public Class RunUninstallTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Fact>
    Public Sub CopiesUninstallToTempAndDeletesIt()
        ' Temp is the folder beside LocalApplicationData, which Mono takes from XDG_DATA_HOME.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(TestEnv.Init(), "share"))
        Dim copy As String = Path.Combine(TestEnv.Init(), "Temp", "UninstallDR.exe")
        Dim progDir As String = TestEnv.NewFolder()
        Dim original As String = Path.Combine(progDir, "uninstall.exe")
        ' An uninstaller that ends at once, so the run leaves no process behind.
        File.Copy("/bin/true", original)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Lorsalin\DirectReminder\Program").SetValue("progDirectory", progDir)

        ' Its timers do the work; the form is disposed before tmrEnd ends the process.
        Using form As New runUninstall.frmDetect()
            form.Show()
            Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
            Do While File.Exists(original) AndAlso DateTime.Now < deadline
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
        End Using

        Assert.True(File.Exists(copy))
        Assert.False(File.Exists(original))
    End Sub

    <Fact>
    Public Sub WithoutAnUninstallerItSaysSoAndEnds()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Lorsalin\DirectReminder\Program").SetValue("progDirectory", TestEnv.NewFolder())
        Dim info As New ProcessStartInfo("mono", """" & GetType(runUninstall.frmDetect).Assembly.Location & """") With {.UseShellExecute = False}
        ' A Temp of its own, with no copy from another run.
        info.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(TestEnv.NewFolder(), "share")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim boxes() As String = Windows("^runUninstall$")
        Using run As Process = Process.Start(info)
            Try
                Dim box As String = NewWindow("^runUninstall$", boxes)
                Assert.NotNull(box)
                PressReturn(box)
                Assert.True(run.WaitForExit(20000))
            Finally
                If Not run.HasExited Then run.Kill()
            End Try
        End Using
    End Sub
End Class
