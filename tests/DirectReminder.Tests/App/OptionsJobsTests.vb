Imports System.IO
Imports System.Linq
Imports Microsoft.Win32
Imports DirectReminder
Imports Xunit

''' <summary>
''' Jobs 17 to 19 on the running main form: the Options dialog saves what is changed in it for the
''' next start, Default Options restores the defaults, and the data file is backed up, restored,
''' compacted through the Access stand-in and reloaded, by hand and by tmrBackup. The backup file
''' is shared by the machine: each test leaves it as it found it.
''' </summary>
Public Class OptionsJobsTests
    ''' <summary>
    ''' Lives under the machine-wide application data folder, so it outlasts a test run and is
    ''' shared by every run; KeepingTheBackup puts it back after each test that writes it.
    ''' </summary>
    Private Shared ReadOnly BackupFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DirectReminderData", "Backup", "DirectReminder.mad")
    ''' <summary>
    ''' Shared so the fake Access install is made once per process, though xUnit builds a new
    ''' instance of this class for each test.
    ''' </summary>
    Private Shared accessSet As Boolean

    Public Sub New()
        TestEnv.Init()
        ' Access installed, as README sets it for a try, so the program offers compacting.
        If Not accessSet Then
            Dim access As String = TestEnv.NewFolder()
            ' An empty MSAccess.exe in a fresh folder, with that folder recorded as Access's
            ' install root in the registry.
            File.WriteAllText(Path.Combine(access, "MSAccess.exe"), "")
            Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Office\12.0\Access\InstallRoot").SetValue("Path", access & "/")
            accessSet = True
        End If
    End Sub

    Private Shared Sub KeepingTheBackup(ByVal test As Action)
        ' Holds the backup's bytes, or Nothing when there was none; the Finally then either
        ' deletes the file or writes the bytes back, even when the test fails.
        Dim before() As Byte = If(File.Exists(BackupFile), File.ReadAllBytes(BackupFile), Nothing)
        Try
            test()
        Finally
            If before Is Nothing Then File.Delete(BackupFile) Else File.WriteAllBytes(BackupFile, before)
        End Try
    End Sub

    ''' <summary>
    ''' True when any list row shows the owner in its second column, where AddRow's participant
    ''' appears.
    ''' </summary>
    Private Shared Function Shown(ByVal f As frmDirectReminder, ByVal owner As String) As Boolean
        Return f.ReminderList.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(1).Text = owner)
    End Function

    ''' <summary>A reminder three days ahead, written by the form's adapter or another one.</summary>
    Private Shared Function AddRow(ByVal f As frmDirectReminder, Optional ByVal ta As ProgramDSTableAdapters.ReminderTableAdapter = Nothing) As String
        ' Eight hex digits of a GUID make the owner unique, so rows left by other tests or runs
        ' never match; the date is three days ahead, so the reminder is not due during the test.
        Dim owner As String = "Opt-" & Guid.NewGuid().ToString("N").Substring(0, 8), d As Date = Now.Date.AddDays(3).AddHours(11)
        ' A caller's own adapter writes to the file without the form's adapter taking part, which
        ' the DBReload test needs.
        Dim adapter As ProgramDSTableAdapters.ReminderTableAdapter = If(ta, f.ReminderTA)
        ' The owner goes in both as participant and as reminder text; the last three arguments are
        ' d's day, month and year.
        AppHarness.Ui(Sub() adapter.Insert("Any Type", owner, d.ToShortDateString, d.ToShortTimeString, 3, 3, False, False, "555", True, owner, Now.ToShortDateString, Now.ToShortTimeString, d.Day, d.Month, d.Year))
        Return owner
    End Function

    ''' <summary>Presses the button, answers its question Yes and waits for the status it ends with.</summary>
    Private Shared Sub Press(ByVal f As frmDirectReminder, ByVal button As ToolStripItem, ByVal question As String, ByVal done As String)
        ' Clearing the status bar first keeps an earlier run of the same message from satisfying
        ' the wait below.
        AppHarness.Ui(Sub() f.StatusBar.Text = "")
        ' Posted rather than run through Ui, because the click waits on a message box that this
        ' thread must then close.
        AppHarness.Post(Sub() button.PerformClick())
        ' CloseMessageBox answers Yes and returns the box's text, which must be the expected
        ' question.
        Assert.Equal(question, AppHarness.CloseMessageBox(DialogResult.Yes))
        Assert.True(AppHarness.WaitUntil(Function() f.StatusBar.Text = done))
    End Sub

    <Fact>
    Public Sub OptionsSavesVoiceRateVolumePromptAndStartWithWindowsForTheNextStart()
        Dim f As frmDirectReminder = AppHarness.Main()
        ' A clone, so the Finally can write back the values from before the test even after the
        ' form's own settings have changed.
        Dim before As curConf = AppHarness.Ui(Function() f.oCurConf.doClone())
        Dim greeting As String = "Hello " & Guid.NewGuid().ToString("N").Substring(0, 8), voice As String = Nothing
        Const run As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        ' Makes sure the Run key exists, so OpenSubKey below returns a key to read the program's
        ' entry from.
        Registry.LocalMachine.CreateSubKey(run).Close()
        Dim spoken As New StringWriter, out As TextWriter = Console.Out
        Try
            ' The text-message setting, saved with the same box, differs: the box shows the phone
            ' reminders' own.
            AppHarness.Ui(Sub() f.oCurConf.enableTextMessage = Not before.enablePhoneReminders)
            AppHarness.Post(Sub() f.Options.PerformClick())
            Dim dlg As frmConfig = AppHarness.WaitFor(Of frmConfig)()
            Assert.Equal(before.enablePhoneReminders, AppHarness.Ui(Function() dlg.chkenablePhoneReminders.Checked))
            AppHarness.Ui(Sub()
                              ' Picks the list's last voice and keeps its text for the check
                              ' against the stored engine.
                              dlg.cbxChooseVoice.SelectedIndex = dlg.cbxChooseVoice.Items.Count - 1
                              voice = dlg.cbxChooseVoice.Text
                              dlg.TrackBarRate.Value = 4
                              dlg.TrackBarVolume.Value = 60
                              dlg.txtEnableGreetingPrompt.Text = greeting
                              dlg.chkStartWithWindows.Checked = True
                              dlg.OptionsTab.SelectedTab = dlg.Reminders
                              ' The console is redirected only around the test button, so the
                              ' captured output holds just the line it writes, with the volume of
                              ' 60 and the sample text.
                              Console.SetOut(spoken)
                              dlg.cmdTest.PerformClick()
                              Console.SetOut(out)
                              dlg.cmdOK.PerformClick()
                          End Sub)
            Assert.Contains(" -a 60: " & AppHarness.Ui(Function() dlg.txtSample.Text), spoken.ToString())
            ' The Run entry names the executable in the program's folder.
            Assert.Equal(f.oCurConf.curDirectory & "\DirectReminder.exe", Registry.LocalMachine.OpenSubKey(run).GetValue("DirectReminder"))
            ' A new curConf reads the stored settings, so these checks show that OK saved them,
            ' not only held them in the running form.
            Dim read As New curConf()
            Assert.Equal(voice, read.choosenEngine)
            Assert.Equal(4, read.savedRate)
            Assert.Equal(60, read.savedVolume)
            Assert.Equal(greeting, read.greetingPrompt)
            Assert.True(read.startWithWindows)
            ' The box's value was saved back as phone reminders, not as the text-message setting
            ' changed above.
            Assert.Equal(before.enablePhoneReminders, read.enablePhoneReminders)
        Finally
            Console.SetOut(out)
            ' Written back through the running form's settings, whose setters store them; addToRun
            ' is also set False after startWithWindows is put back.
            AppHarness.Ui(Sub()
                              f.oCurConf.choosenEngine = before.choosenEngine
                              f.oCurConf.savedRate = before.savedRate
                              f.oCurConf.savedVolume = before.savedVolume
                              f.oCurConf.greetingPrompt = before.greetingPrompt
                              f.oCurConf.startWithWindows = before.startWithWindows
                              f.oCurConf.enableTextMessage = before.enableTextMessage
                              f.oCurConf.addToRun = False
                          End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub UndoPutsBackWhatApplySavedAndOkSavesWhatChangedAfterApply()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim rate As Integer = f.oCurConf.savedRate, volume As Integer = f.oCurConf.savedVolume
        Try
            AppHarness.Post(Sub() f.Options.PerformClick())
            Dim dlg As frmConfig = AppHarness.WaitFor(Of frmConfig)()
            ' Apply turns Cancel into Undo, which takes back what Apply saved.
            AppHarness.Ui(Sub()
                              ' The rate moves by 2 and is applied; the following Cancel acts as
                              ' Undo, so both the form's value and the stored value must be the
                              ' original rate.
                              dlg.TrackBarRate.Value = rate + 2
                              dlg.cmdApply.PerformClick()
                              dlg.cmdCancel.PerformClick()
                          End Sub)
            Assert.Equal(rate, AppHarness.Ui(Function() f.oCurConf.savedRate))
            Assert.Equal(rate, New curConf().savedRate)
            ' A change after Apply is saved by OK.
            AppHarness.Ui(Sub()
                              ' Volume 40 is applied, then the rate changes without Apply; OK must
                              ' store both, giving rate + 3 and 40.
                              dlg.TrackBarVolume.Value = 40
                              dlg.cmdApply.PerformClick()
                              dlg.TrackBarRate.Value = rate + 3
                              dlg.cmdOK.PerformClick()
                          End Sub)
            Dim read As New curConf()
            Assert.Equal({rate + 3, 40}, {read.savedRate, read.savedVolume})
        Finally
            AppHarness.Ui(Sub()
                              f.oCurConf.savedRate = rate
                              f.oCurConf.savedVolume = volume
                          End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub DefaultOptionsRestoresTheDefaultsKeepsDeviceAndVoiceAndTheTrialCheck()
        Dim f As frmDirectReminder = AppHarness.Main()
        ' The form's own settings object, not a copy: the changes below alter the live settings,
        ' and the wait for a different object shows that Default Options replaced it.
        Dim before As curConf = AppHarness.Ui(Function() f.oCurConf)
        AppHarness.Ui(Sub()
                          before.savedRate = 7
                          before.CallingMinutes = 9
                      End Sub)
        AppHarness.Post(Sub() f.DefaultOptions.PerformClick())
        Assert.Equal(before.programLanguage.curLanguage.defaultOptions, AppHarness.CloseMessageBox(DialogResult.Yes))
        Assert.True(AppHarness.WaitUntil(Function() f.oCurConf IsNot before))
        AppHarness.Ui(Sub()
                          ' The defaults bring the rate to 0 and the calling minutes to 5, while
                          ' the device and voice are carried over from the replaced settings.
                          Assert.Equal(0, f.oCurConf.savedRate)
                          Assert.Equal(5, f.oCurConf.CallingMinutes)
                          Assert.Equal(before.selectedDevice, f.oCurConf.selectedDevice)
                          Assert.Equal(before.choosenEngine, f.oCurConf.choosenEngine)
                          ' The trial's periodic check (tmrDuration) runs on with the new settings.
                          Assert.Equal(before.m_duration, f.oCurConf.m_duration)
                      End Sub)
        ' The default of 5 is also stored, so it is what a new start reads.
        Assert.Equal(5, New curConf().CallingMinutes)
    End Sub

    <Fact>
    Public Sub BackupThenRestoreDropsWhatWasAddedSince()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim lang As language.dLanguage = AppHarness.Ui(Function() f.oCurConf.programLanguage.curLanguage)
        KeepingTheBackup(Sub()
                             Press(f, f.DataBackup, lang.overwriteBackup, lang.backupSucceeded)
                             ' A row added after the backup, which the restore must drop.
                             Dim owner As String = AddRow(f)
                             Press(f, f.Restore, lang.restoreData, lang.restoreSuceeded)
                             ' Read through the form's adapter, so the check sees the data file
                             ' the restore put back.
                             Assert.False(AppHarness.Ui(Function() f.ReminderTA.GetAllReminderRows().Cast(Of ProgramDS.ReminderRow).Any(Function(r) r.Participant = owner)))
                         End Sub)
    End Sub

    <Fact>
    Public Sub TmrBackupBacksUpOnceTheIntervalIsReached()
        Dim f As frmDirectReminder = AppHarness.Main()
        KeepingTheBackup(Sub()
                             ' With no backup file present, its appearance is the sign that the
                             ' timer ran a backup.
                             File.Delete(BackupFile)
                             Dim back As EventHandler = Nothing
                             ' The added tick handler sets a ten-minute interval and removes
                             ' itself, so the timer's 100 ms tick fires once and does not repeat
                             ' during the test.
                             back = Sub(s, e)
                                        f.tmrBackup.Interval = 600000
                                        RemoveHandler f.tmrBackup.Tick, back
                                    End Sub
                             AppHarness.Ui(Sub()
                                               f.oCurConf.automaticDataBackup = True
                                               f.oCurConf.backupIntervalProperty = curConf.backupInterval.Weekly
                                               f.oCurConf.backupDays = 7
                                               ' An empty next date counts as reached, so the first
                                               ' tick backs up and sets the next date seven days
                                               ' ahead.
                                               f.oCurConf.nextBackupDate = ""
                                               AddHandler f.tmrBackup.Tick, back
                                               f.tmrBackup.Interval = 100
                                           End Sub)
                             Try
                                 Assert.True(AppHarness.WaitUntil(Function() File.Exists(BackupFile)))
                                 Assert.Equal(Now.AddDays(7).ToShortDateString, AppHarness.Ui(Function() f.oCurConf.nextBackupDate))
                             Finally
                                 ' Automatic backup is turned off again even if the wait fails.
                                 AppHarness.Ui(Sub() f.oCurConf.automaticDataBackup = False)
                             End Try
                         End Sub)
    End Sub

    <Fact>
    Public Sub CompactRunsThroughAccessAndKeepsTheData()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = AddRow(f)
        ' Backslashes become forward slashes so FileInfo finds the file where backslashes are not
        ' path separators.
        Dim data As String = AppHarness.Ui(Function() f.oCurConf.getDatapath()).Replace("\", "/")
        ' A large reminder deleted again leaves free space in the data file.
        AppHarness.Ui(Sub()
                          ' A 200,000-character reminder, deleted at once, leaves free space in
                          ' the file; compacting must then shrink the file by more than 100,000
                          ' bytes.
                          f.ReminderTA.Insert("Any Type", owner & "-big", "", "", 3, 3, False, False, "", False, New String("x"c, 200000), "", "", 1, 1, 2000)
                          f.ReminderTA.deletePermanently(f.ReminderTA.GetAllReminderRows().Cast(Of ProgramDS.ReminderRow).First(Function(r) r.Participant = owner & "-big").ReminderID)
                          f.StatusBar.Text = ""
                      End Sub)
        Dim size As Long = New FileInfo(data).Length
        AppHarness.Post(Sub() f.Compact.PerformClick())
        Assert.True(AppHarness.WaitUntil(Function() f.StatusBar.Text = f.oCurConf.programLanguage.curLanguage.compactSucess))
        Assert.True(New FileInfo(data).Length < size - 100000)
        ' The row added before compacting is still read back through the form's adapter.
        Assert.True(AppHarness.Ui(Function() f.ReminderTA.GetAllReminderRows().Cast(Of ProgramDS.ReminderRow).Any(Function(r) r.Participant = owner)))
    End Sub

    <Fact>
    Public Sub DBReloadShowsWhatAnotherProgramWroteToTheDataFile()
        Dim f As frmDirectReminder = AppHarness.Main()
        ' With "any type" selected, the list is not narrowed to one type, so the added row can
        ' appear once the list is reloaded.
        AppHarness.Ui(Sub() f.oCurConf.curSelectedReminderType = f.oCurConf.programLanguage.curLanguage.anyType)
        Dim other As New ProgramDSTableAdapters.ReminderTableAdapter
        ' A second adapter on the program's own connection string writes to the data file without
        ' the form's adapter.
        other.Connection.ConnectionString = AppHarness.Ui(Function() f.oCurConf.GetConnection)
        Dim owner As String = AddRow(f, other)
        ' Before the reload, the form's list does not show the row written by the other adapter.
        Assert.False(AppHarness.Ui(Function() Shown(f, owner)))
        ' Run through Ui rather than Post, since the reload raises no message box to answer.
        AppHarness.Ui(Sub() f.DBReloadToolStripMenuItem.PerformClick())
        Assert.True(AppHarness.Ui(Function() Shown(f, owner)))
    End Sub
End Class
