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
    Public Sub New()
        TestEnv.Init()
    End Sub

    ''' <summary>The visible windows of this display whose name fits.</summary>
    Private Shared Function Windows(ByVal name As String) As String()
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name """ & name & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim found As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return found.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>A window whose name fits that was not there before (waiting up to 40 s).</summary>
    Private Shared Function NewWindow(ByVal name As String, ByVal before() As String) As String
        Dim until As Date = Now.AddSeconds(40)
        Do
            Dim found As String = Windows(name).Except(before).FirstOrDefault()
            If found IsNot Nothing Or Now > until Then Return found
            Threading.Thread.Sleep(200)
        Loop
    End Function

    Private Shared Function StartProgram() As Process
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DirectReminder.exe") & """")
        info.UseShellExecute = False
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    <Fact>
    Public Sub StartShowsTheMainWindowAndMarksItsInstanceSoTheNextStartIsRefused()
        ' Its own program folder, the harness's named again afterwards.
        Dim harnessFolder As Object = Registry.LocalMachine.CreateSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program").GetValue("progDirectory")
        AppHarness.NewProgramFolder()
        chkInstance.endInstance()
        Dim mains() As String = Windows("Voice Edition$"), boxes() As String = Windows("^DirectReminder$")
        Dim first As Process = StartProgram()
        Try
            Assert.NotNull(NewWindow("Voice Edition$", mains))
        Finally
            ' Killed, so its mark stays, as while a start is still running.
            first.Kill()
        End Try
        Dim second As Process = StartProgram()
        Try
            ' chkInstance's message box, captioned with the program's name, and no main window; OK
            ' ends that start.
            Dim box As String = NewWindow("^DirectReminder$", boxes)
            Assert.NotNull(box)
            Assert.Empty(Windows("Voice Edition$").Except(mains))
            Process.Start("xdotool", "windowfocus --sync " & box & " key Return").WaitForExit()
            Assert.True(second.WaitForExit(20000))
        Finally
            If Not second.HasExited Then second.Kill()
            chkInstance.endInstance()
            If harnessFolder IsNot Nothing Then Registry.LocalMachine.CreateSubKey("SOFTWARE\" & curConf.getCorpAppName & "\Program").SetValue("progDirectory", harnessFolder)
        End Try
    End Sub

    <Fact>
    Public Sub FormsFindTheirResources()
        Dim f As frmDirectReminder = AppHarness.Main()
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
            Directory.SetCurrentDirectory(folder)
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
            AppHarness.Ui(Sub() config.cbxLanguage.SelectedItem = language.Language.Español.ToString())
            Assert.True(AppHarness.WaitUntil(Function() f.ExitToolStripMenuItem1.Text = Spanish().mnuExit And config.cmdOK.Text = Spanish().okBtn))
            Assert.Equal(language.Language.Español, New curConf().curLanguage)
        Finally
            AppHarness.Ui(Sub() config.cbxLanguage.SelectedItem = language.Language.English.ToString())
            Assert.True(AppHarness.WaitUntil(Function() f.ExitToolStripMenuItem1.Text = New language.dLanguage().mnuExit))
            AppHarness.Ui(Sub() config.cmdCancel.PerformClick())
        End Try
    End Sub

    Private Shared Function Spanish() As language.dLanguage
        Dim texts As New language
        texts.selLanguage(language.Language.Español)
        Return texts.curLanguage
    End Function
End Class
