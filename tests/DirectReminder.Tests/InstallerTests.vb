Imports System.IO
Imports Microsoft.Win32
Imports Xunit

''' <summary>The installer's job (004, frmSetit): the program's files, its data file and the registry value that names the folder.</summary>
Public Class InstallerTests
    Public Sub New()
        ' Runs before any registry access, so the registry value checked below lands in this run's
        ' own registry rather than the machine's.
        TestEnv.Init()
    End Sub

    Private Shared Sub install(ByVal folder As String)
        Using form As New frmSetit()
            ' The installer gets the folder with a trailing separator, yet the registry assertion
            ' in InstallsIntoANewFolder expects the folder without it.
            form.txtFolder.Text = folder & Path.DirectorySeparatorChar
            form.Show()
            form.cmdInstall.PerformClick()
            ' The form hiding itself is taken as the sign that the install finished.
            Assert.False(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub InstallsIntoANewFolder()
        ' A subfolder that does not exist yet, so the installer itself must create it.
        Dim folder As String = Path.Combine(TestEnv.NewFolder(), "DirectReminder")
        install(folder)

        For Each name As String In {"DirectReminder.exe", "licenseReader.exe", "runUninstall.exe", "uninstall.exe", "drupdate.exe", "DirectReminder.mad", "Interop.SpeechLib.dll", "Microsoft.Office.Interop.Access.dll"}
            Assert.True(File.Exists(Path.Combine(folder, name)), name)
        Next
        Assert.Equal(folder, Registry.LocalMachine.OpenSubKey("SOFTWARE\Lorsalin\DirectReminder\Program").GetValue("progDirectory"))
    End Sub

    <Fact>
    Public Sub ReinstallKeepsTheUsersData()
        Dim folder As String = TestEnv.NewFolder()
        ' The program moves the data file into data\ at its first start.
        Directory.CreateDirectory(Path.Combine(folder, "data"))
        File.WriteAllText(Path.Combine(folder, "data", "DirectReminder.mad"), "the user's reminders")
        install(folder)

        Assert.Equal("the user's reminders", File.ReadAllText(Path.Combine(folder, "data", "DirectReminder.mad")))
        ' With data\ already holding a data file, none is written beside the program.
        Assert.False(File.Exists(Path.Combine(folder, "DirectReminder.mad")))
        Assert.True(File.Exists(Path.Combine(folder, "DirectReminder.exe")))
    End Sub
End Class
