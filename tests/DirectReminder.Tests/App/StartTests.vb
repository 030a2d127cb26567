Imports System.IO
Imports System.Linq
Imports Microsoft.Win32
Imports DirectReminder
Imports Xunit

''' <summary>
''' The start (job 1) as a user starts the program, the forms' resources, Help > About and its
''' licence (job 22), and the language switch in Options (job 24).
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' Runs before every test in this class, as xUnit makes one instance per test.
    ''' </summary>
    Public Sub New()
        TestEnv.Init()
    End Sub

    Private Shared Function StartProgram() As Process
        ' The built program under mono, its path quoted so spaces in the folder survive.
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DirectReminder.exe") & """")
        info.UseShellExecute = False
        ' Lets Mono match file names regardless of case and backslash separators.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    <Fact>
    Public Sub StartIsRefusedWhileAnInstanceRunsAndShowsTheMainWindowAfterOneWasKilled()
        ' Its own program folder, the harness's named again afterwards.
        Dim harnessFolder As Object = Registry.LocalMachine.CreateSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program").GetValue("progDirectory")
        AppHarness.NewProgramFolder()
        ' Titles already open are taken before any start so NewWindow can tell windows opened by
        ' these starts.
        Dim mains() As String = Windows("Voice Edition$"), boxes() As String = Windows("^DirectReminder$")
        ' This process marks itself as the running instance, as a start does.
        chkInstance.instancetiate()
        ' Declared before Try so Finally can kill whichever of them started.
        Dim refused As Process = StartProgram(), first As Process = Nothing, second As Process = Nothing
        Try
            ' chkInstance's message box, captioned with the program's name, and no main window; OK
            ' ends that start.
            Dim box As String = NewWindow("^DirectReminder$", boxes)
            Assert.NotNull(box)
            ' No window ending in "Voice Edition" beyond those open before the refused start.
            Assert.Empty(Windows("Voice Edition$").Except(mains))
            PressReturn(box)
            ' Pressing Return on the box must end that process within 20000 ms.
            Assert.True(refused.WaitForExit(20000))

            ' A start killed (as in a crash) leaves its mark, naming a process that is gone: the
            ' next start runs.
            chkInstance.endInstance()
            first = StartProgram()
            Assert.NotNull(NewWindow("Voice Edition$", mains))
            first.Kill()
            first.WaitForExit()
            second = StartProgram()
            ' Compared with the titles open now, after the first start was killed, so only the
            ' second start's window counts.
            Assert.NotNull(NewWindow("Voice Edition$", Windows("Voice Edition$")))
        Finally
            For Each p As Process In {refused, first, second}
                ' No started process outlives the test, even after a failed assertion.
                If p IsNot Nothing AndAlso Not p.HasExited Then p.Kill()
            Next
            chkInstance.endInstance()
            ' Written back only if the harness had a folder value before.
            If harnessFolder IsNot Nothing Then Registry.LocalMachine.CreateSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program").SetValue("progDirectory", harnessFolder)
        End Try
    End Sub

    <Fact>
    Public Sub FormsFindTheirResources()
        Dim f As frmDirectReminder = AppHarness.Main()
        ' And, not AndAlso, evaluates all four checks; each icon and image must be present.
        Assert.True(AppHarness.Ui(Function() f.VRNotify.Icon IsNot Nothing And f.MsgNotify.Icon IsNot Nothing And f.PlayReminder.Image IsNot Nothing And f.displayCalendar.Image IsNot Nothing))
        Dim splash As New frmSplash()
        Assert.NotNull(splash.imgCalendar.Image)
        Assert.StartsWith("Warning:", splash.lblInfo.Text)
    End Sub

    <Fact>
    Public Sub HelpAboutSpeaksTheProgramsLanguageAndItsLicenseButtonShowsTheEula()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim folder As String = TestEnv.NewFolder(), startFolder As String = Directory.GetCurrentDirectory()
        ' A fresh install: licenseReader and its libraries, no EULA.txt yet.
        For Each file As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "System.*.dll").Concat({Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "licenseReader.exe")})
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        Try
            ' The current folder is process-wide, so Finally restores it.
            Directory.SetCurrentDirectory(folder)
            ' Set before About opens, so its texts come up in Spanish.
            AppHarness.Ui(Sub() f.oCurConf.curLanguage = language.Language.Español)
            AppHarness.Post(Sub() f.AboutVoiceReminderToolStripMenuItem.PerformClick())
            Dim about As frmAboutBox = AppHarness.WaitFor(Of frmAboutBox)()
            Assert.Equal(Spanish().licenseBnt, AppHarness.Ui(Function() about.cmdLicense.Text))
            AppHarness.Post(Sub() about.cmdLicense.PerformClick())
            Dim license As frmLicense = AppHarness.WaitFor(Of frmLicense)()
            Assert.Contains("Contrato de licencia", AppHarness.Ui(Function() license.txtlicense.Text))
            AppHarness.Ui(Sub() license.Close())
            AppHarness.Ui(Sub() about.cmdClose.PerformClick())
        Finally
            Directory.SetCurrentDirectory(startFolder)
            AppHarness.Ui(Sub() f.oCurConf.curLanguage = language.Language.English)
        End Try
    End Sub

    <Fact>
    Public Sub LanguageChosenInOptionsTurnsTheProgramsTexts()
        Dim f As frmDirectReminder = AppHarness.Main()
        AppHarness.Post(Sub() f.Options.PerformClick())
        Dim config As frmConfig = AppHarness.WaitFor(Of frmConfig)()
        Try
            ' The combo box holds enum names as strings, so the name is selected.
            AppHarness.Ui(Sub() config.cbxLanguage.SelectedItem = language.Language.Español.ToString())
            Assert.True(AppHarness.WaitUntil(Function() f.ExitToolStripMenuItem1.Text = Spanish().mnuExit And config.cmdOK.Text = Spanish().okBtn))
            ' A new curConf reports Spanish too, so the choice is stored, not only held by the
            ' form's object.
            Assert.Equal(language.Language.Español, New curConf().curLanguage)
        Finally
            AppHarness.Ui(Sub() config.cbxLanguage.SelectedItem = language.Language.English.ToString())
            Assert.True(AppHarness.WaitUntil(Function() f.ExitToolStripMenuItem1.Text = New language.dLanguage().mnuExit))
            ' Cancel closes the dialog once English is back on the menu.
            AppHarness.Ui(Sub() config.cmdCancel.PerformClick())
        End Try
    End Sub

    Private Shared Function Spanish() As language.dLanguage
        ' A separate language object gives the Spanish texts whatever language the form currently
        ' shows.
        Dim texts As New language
        texts.selLanguage(language.Language.Español)
        Return texts.curLanguage
    End Function
End Class
