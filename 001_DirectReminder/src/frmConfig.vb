Imports Microsoft.Win32
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading
Imports SpeechLib
Partial Public Class frmConfig
    ''' <summary>
    ''' The settings object that this form reads from and writes to. The constructor sets it to the
    ''' main form's oCurConf, so writeSettings stores straight into that object. undoSettings points
    ''' it at a clone for a moment and then back again.
    ''' </summary>
    Public inConf As curConf = Nothing
    ''' <summary>
    ''' A snapshot taken with doClone. readSettings takes it when the form loads, and later Apply
    ''' clicks replace it. undoSettings copies from it to bring back earlier values.
    ''' </summary>
    Dim undoConf As curConf = Nothing

    ''' <summary>
    ''' The main form that opened this panel. It supplies the settings, the database connection
    ''' string and the status messages. Compact, backup and restore ask it to refresh its reminder
    ''' types and list.
    ''' </summary>
    Dim VRForm As frmDirectReminder = Nothing
    ''' <summary>
    ''' Guard for cbxLanguage_SelectedIndexChanged. It stays False while readSettings sets the
    ''' language list's DataSource and Text, because those assignments also raise the event. It
    ''' turns True only once every value has been shown. OK, Cancel and FormClosed set it back to
    ''' False.
    ''' </summary>
    Private loadedLanguage As Boolean = False

    Private Sub frmConfig_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.loadedLanguage = False
    End Sub

    Private Sub frmConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' The order matters here. changeLanguage writes the default prompt texts into the prompt
    ''' boxes, and readSettings then overwrites them with the stored prompts. If readSettings ran
    ''' first, the stored prompts would be lost behind the language defaults.
    ''' </summary>
    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        changeLanguage()
        ' The table adapter must get the main form's connection string before Fill, because Fill
        ' opens that connection to load the ReminderType rows.
        Me.ReminderTypeTableAdapter.Connection.ConnectionString = Me.VRForm.oCurConf.GetConnection
        Me.ReminderTypeTableAdapter.Fill(Me.VoiceReminderDS.ReminderType)
        readSettings()
    End Sub

    'read configurations settings
    Private Sub readSettings()
        ' This voice object is used only to list the installed voices for cbxChooseVoice.
        Dim mySpVoice As New SpVoice
        Dim myToken As SpObjectToken = Nothing
        Try
            ' The snapshot is taken before any control changes, so the first Undo after Apply
            ' returns to the values this method loaded. During undoSettings, inConf is already the
            ' restored clone, so the snapshot keeps those same values.
            undoConf = inConf.doClone
            'update lists with stored values
            updateLists()
            ' Each branch sets exactly one option button to True. The stored flag picks manual or
            ' automatic update.
            If inConf.updateManually Then
                optManualUpdate.Checked = inConf.updateManually
            Else   'default selection
                optAutomaticUpdate.Checked = Not inConf.updateManually
            End If
            'diplay stored values
            chkenablePhoneReminders.Checked = inConf.enablePhoneReminders
            ' Setting Checked to a different value raises that checkbox's CheckedChanged event.
            ' For chkStartWithWindows this already writes addToRun, as shown in
            ' chkStartWithWindows_CheckedChanged below.
            chkenableTimeReminder.Checked = inConf.enableTimeReminder
            chkenableVoicePrompts.Checked = inConf.enableVoicePrompts
            chkCloseToTaskBar.Checked = inConf.closeToTaskBar
            chkStartWithWindows.Checked = inConf.startWithWindows
            chkMinimized.Checked = inConf.startMinimized
            ' Same pattern as the update options. Review is chosen when the flag is True;
            ' otherwise Add is chosen.
            If inConf.onNotifyDClick Then
                optReviewReminder.Checked = inConf.onNotifyDClick
            Else  'default selection
                optAddReminder.Checked = Not inConf.onNotifyDClick
            End If
            If inConf.enableCalendarMode Then
                optCalendarMode.Checked = inConf.enableCalendarMode
            Else  'default selection
                optListMode.Checked = Not inConf.enableCalendarMode
            End If
            cbxDefaultType.Text = inConf.defaultType
            ' TrackBar.Value throws ArgumentOutOfRangeException for a stored number outside the
            ' slider's Minimum to Maximum range. The Catch then skips every remaining line,
            ' including the one that sets loadedLanguage to True.
            TrackBarScheduledDays.Value = inConf.nextScheduleInDays
            ' The label is built as localized prefix, slider value, then localized suffix. For a
            ' value of 3, the label reads the nextScheduleDay text, then "3", then the
            ' scheduleDays text. TrackBarScheduledDays_Scroll and changeLanguage build the same
            ' string.
            lblScheduleDays.text = inConf.programLanguage.curLanguage.nextScheduleDay & TrackBarScheduledDays.Value & inConf.programLanguage.curLanguage.scheduleDays
            TrackBarPromptSecs.Value = inConf.estimatedPromptTime
            lblPromptSecs.text = inConf.programLanguage.curLanguage.promptIn & TrackBarPromptSecs.Value & inConf.programLanguage.curLanguage.promptSeconds
            cbxDevices.Text = inConf.selectedDevice
            TrackBarCellPhoneMinutes.Value = inConf.CallingMinutes
            lblCallMinutes.text = inConf.programLanguage.curLanguage.callCellPhone & TrackBarCellPhoneMinutes.Value & inConf.programLanguage.curLanguage.Mins
            ' This label takes its number from inConf before the slider is set. Both hold the same
            ' value, and TrackBarMinbCalls_Scroll later builds it from the slider.
            lblMbetweenCalls.text = inConf.programLanguage.curLanguage.minBetweenCalls & inConf.MinBetweenCalls
            TrackBarMinbCalls.Value = inConf.MinBetweenCalls
            TrackBarMaxMinperCall.Value = inConf.MaxMinperCall
            lblMaxMinperCall.Text = inConf.programLanguage.curLanguage.maxMinsperCall & inConf.MaxMinperCall
            chkGoodByePrompt.Checked = inConf.enableGoodByePrompt
            chkEnableGreetingPrompt.Checked = inConf.enableGreetingPrompt
            chkIncludeMsgOriginator.Checked = inConf.includeMsgOriginator
            chkEnableMissKeyPrompt.Checked = inConf.enableMissKeyPrompt
            txtgoodByePrompt.Text = inConf.goodByePrompt
            txtEnableGreetingPrompt.Text = inConf.greetingPrompt
            txtMissKeyPrompt.Text = inConf.missKeyPrompt

            ' Voice and language choice are locked only in one case. The configured language must
            ' equal curConf.languageVersion, and printEngine must return True for that language's
            ' code.
            If True Then
                Select Case inConf.curLanguage
                    Case language.Language.English
                        If curConf.languageVersion = language.Language.English Then
                            If curConf.printEngine(True, "409") Then
                                cbxChooseVoice.Enabled = False
                                cbxLanguage.Enabled = False
                            End If
                        End If
                    Case language.Language.Español
                        If curConf.languageVersion = language.Language.Español Then
                            If curConf.printEngine(True, "C0A") Then
                                cbxChooseVoice.Enabled = False
                                cbxLanguage.Enabled = False
                            End If
                        End If
                End Select
            End If
            ' The list is cleared first because undoSettings calls readSettings again. Without the
            ' clear, each undo would append every installed voice a second time.
            cbxChooseVoice.Items.Clear()
            ' Each voice token adds its description. cmdTest_Click later finds the voice again by
            ' comparing against these same descriptions.
            For Each myToken In mySpVoice.GetVoices
                cbxChooseVoice.Items.Add(myToken.GetDescription())
            Next
            If True Then
                Select Case inConf.curLanguage
                    Case language.Language.English
                        If curConf.printEngine(True, "409") Then
                        End If
                    Case language.Language.Español
                        If curConf.printEngine(True, "C0A") Then
                        End If
                End Select
            End If
            mySpVoice = Nothing
            ' The stored voice description is set only after the list is filled, so it can match
            ' one of the added items.
            cbxChooseVoice.Text = inConf.choosenEngine
            TrackBarRate.Value = inConf.savedRate
            lblVoiceRate.text = inConf.programLanguage.curLanguage.rate & inConf.savedRate
            TrackBarVolume.Value = inConf.savedVolume
            lblVoiceVolume.text = inConf.programLanguage.curLanguage.volume & inConf.savedVolume
            chkenablePhoneReminders.Checked = inConf.enablePhoneReminders
            chkIncludeDate.Checked = inConf.enableIncludeDate
            ' Assigning the enum names as DataSource, and setting Text on the next line, can raise
            ' SelectedIndexChanged. loadedLanguage is still False here, so the handler ignores
            ' those events.
            cbxLanguage.DataSource = [Enum].GetNames(GetType(language.Language))
            cbxLanguage.Text = inConf.curLanguage.ToString()
            chkMinuteSlider.Checked = inConf.minuteSlider
            TrackBarReminderRetry.Value = inConf.reminderRetry
            lblReminderRetry.Text = inConf.programLanguage.curLanguage.reminderRetryIn & TrackBarReminderRetry.Value & inConf.programLanguage.curLanguage.Mins
            ' From here on, a change in cbxLanguage comes from the user and switches the program's
            ' language.
            loadedLanguage = True
            ' Without Access installed, both the automatic cleanup checkbox and the manual compact
            ' button are disabled. The stored compact flag is then not shown.
            If inConf.isAccessInstalled Then
                chkautomaticDataCompact.Checked = inConf.automaticDataCompact
            Else
                chkautomaticDataCompact.Enabled = False
                cmdCompact.Enabled = False
            End If
            chkautomaticDataBackup.Checked = inConf.automaticDataBackup
            ' updateLists has already selected this list by index. This line selects it again by
            ' the enum value's name.
            cbxBackupInterval.Text = inConf.backupIntervalProperty.ToString()
            txtBackupDirectory.Text = inConf.backupDirectory
            VRForm.generalMessage(inConf.programLanguage.curLanguage.settingsLoaded, Nothing, 2000, False, True)
        Catch ex As Exception
        End Try
    End Sub

    'save configurations
    Private Sub writeSettings()
        ' The reverse of readSettings: it copies every control back into inConf. Any exception is
        ' caught at the end, so the settings after the failing line keep their old values.
        Try
            ' If neither update option is checked, updateManually keeps its previous value.
            If optManualUpdate.Checked Then
                inConf.updateManually = optManualUpdate.Checked
            ElseIf optAutomaticUpdate.Checked Then
                inConf.updateManually = False
            End If
            ' The list index is stored directly as the interval. This relies on updateLists having
            ' filled the list in the enum's order, so the third name saves as 2.
            inConf.selectedUpdate = cbxUpdateInterval.SelectedIndex
            inConf.enablePhoneReminders = chkenablePhoneReminders.Checked
            inConf.enableTimeReminder = chkenableTimeReminder.Checked
            ' GetValues returns the enum's values in the same order GetNames lists the names. So
            ' the index picks the value whose name is shown. With nothing selected, the index is
            ' -1, GetValue throws, and none of the settings below are saved.
            inConf.timeReminderInterval = [Enum].GetValues(GetType(curConf.timeInterval)).GetValue(cbxTimeInterval.SelectedIndex)
            inConf.enableVoicePrompts = chkenableVoicePrompts.Checked
            inConf.closeToTaskBar = chkCloseToTaskBar.Checked
            inConf.startWithWindows = chkStartWithWindows.Checked
            inConf.startMinimized = chkMinimized.Checked
            ' Double-clicking the notification opens the review only when that option is checked;
            ' otherwise it adds a reminder.
            inConf.onNotifyDClick = optReviewReminder.Checked
            inConf.defaultType = cbxDefaultType.Text
            inConf.nextScheduleInDays = TrackBarScheduledDays.Value
            inConf.enableCalendarMode = optCalendarMode.Checked
            inConf.estimatedPromptTime = TrackBarPromptSecs.Value
            inConf.selectedDevice = cbxDevices.Text
            inConf.CallingMinutes = TrackBarCellPhoneMinutes.Value
            inConf.MinBetweenCalls = TrackBarMinbCalls.Value
            inConf.MaxMinperCall = TrackBarMaxMinperCall.Value
            inConf.enableGoodByePrompt = chkGoodByePrompt.Checked
            inConf.goodByePrompt = txtgoodByePrompt.Text
            inConf.enableGreetingPrompt = chkEnableGreetingPrompt.Checked
            inConf.greetingPrompt = txtEnableGreetingPrompt.Text
            inConf.includeMsgOriginator = chkIncludeMsgOriginator.Checked
            inConf.enableMissKeyPrompt = chkEnableMissKeyPrompt.Checked
            inConf.missKeyPrompt = txtMissKeyPrompt.Text
            inConf.choosenEngine = cbxChooseVoice.Text
            inConf.savedRate = TrackBarRate.Value
            inConf.savedVolume = TrackBarVolume.Value
            ' The text-message flag has no control of its own and always follows the
            ' phone-reminders checkbox.
            inConf.enableTextMessage = chkenablePhoneReminders.Checked
            inConf.enableIncludeDate = chkIncludeDate.Checked
            inConf.minuteSlider = chkMinuteSlider.Checked
            inConf.reminderRetry = TrackBarReminderRetry.Value
            inConf.automaticDataCompact = chkautomaticDataCompact.Checked
            inConf.automaticDataBackup = chkautomaticDataBackup.Checked
            ' On save, the backup interval list and its label are enabled or disabled to match the
            ' automatic backup checkbox.
            cbxBackupInterval.Enabled = chkautomaticDataBackup.Checked
            lblBackupInterval.Enabled = chkautomaticDataBackup.Checked
            ' Stored as a list index, like the update interval above. It is read back by
            ' updateLists through CInt.
            inConf.backupIntervalProperty = cbxBackupInterval.SelectedIndex
            inConf.backupDirectory = txtBackupDirectory.Text
            VRForm.generalMessage(inConf.programLanguage.curLanguage.settignsSaved, Nothing, 2000, False, True)
        Catch ex As Exception
        End Try
    End Sub

    'class constructor
    Sub New(ByRef vr As frmDirectReminder)
        ' This call is required by the designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            ' The main form and its settings are kept for the form's whole life. Every later read,
            ' write and message goes through them.
            Me.VRForm = vr
            Me.inConf = Me.VRForm.oCurConf
        Catch ex As Exception
        End Try
        ' The language list is wired here, after InitializeComponent has created it, rather than
        ' with Handles. The handler still does nothing until readSettings sets loadedLanguage.
        AddHandler cbxLanguage.SelectedIndexChanged, AddressOf cbxLanguage_SelectedIndexChanged
    End Sub

    'undo all changes: the settings before Apply are shown and saved again, in the main form's
    'settings too
    Private Sub undoSettings()
        ' Restores the settings as they were before Apply. inConf briefly becomes a clone of the
        ' snapshot so readSettings shows those values. It is then pointed back at the main form's
        ' settings so writeSettings stores the shown values there. Without that switch back, the
        ' restored values would land only in the clone.
        Try
            inConf = undoConf.doClone
            readSettings()
            inConf = VRForm.oCurConf
            writeSettings()
        Catch ex As Exception
        End Try
    End Sub

    'save but dont exit
    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        ' Apply saves without closing. The first Apply turns Cancel into an Undo button and keeps
        ' the load-time snapshot. Each later Apply replaces the snapshot with the settings just
        ' written.
        Try
            writeSettings()
            ' The button's caption acts as the Undo state. changeLanguage resets it to the cancel
            ' text, so a language switch also leaves Undo mode.
            If Me.cmdCancel.Text = Me.inConf.programLanguage.curLanguage.undoBtn Then
                Me.undoConf = Me.inConf.doClone
            Else
                Me.cmdCancel.Text = Me.inConf.programLanguage.curLanguage.undoBtn
            End If
        Catch ex As Exception
        End Try
    End Sub

    'save and exit
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Saves everything, turns the language guard off, then closes.
        Try
            Me.writeSettings()
            loadedLanguage = False
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    'close Form Panel
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' When the caption shows the undo text, this restores the snapshot and keeps the form
        ' open. Otherwise it closes without writing the controls. Start-with-Windows and language
        ' changes have already been applied by their own handlers. After an undo, readSettings
        ' inside undoSettings turns loadedLanguage back on.
        Try
            loadedLanguage = False
            If Me.cmdCancel.Text = Me.inConf.programLanguage.curLanguage.undoBtn Then
                Me.undoSettings()
                Me.cmdCancel.Text = Me.inConf.programLanguage.curLanguage.cancelBtn
            Else
                Me.Close()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same prompt-seconds text as TrackBarPromptSecs_Scroll.
    ''' </summary>
    Private Sub EstimatedPromptTimeTrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs)
        lblPromptSecs.text = inConf.programLanguage.curLanguage.promptIn & TrackBarPromptSecs.Value & inConf.programLanguage.curLanguage.promptSeconds
    End Sub

    ''' <summary>
    ''' Shows the slider's live value; it is stored only by writeSettings.
    ''' </summary>
    Private Sub TrackBarRate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarRate.Scroll
        lblVoiceRate.text = inConf.programLanguage.curLanguage.rate & TrackBarRate.Value
    End Sub

    ''' <summary>
    ''' Shows the live volume in the same way as the rate label.
    ''' </summary>
    Private Sub TrackBarVolume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarVolume.Scroll
        lblVoiceVolume.text = inConf.programLanguage.curLanguage.volume & TrackBarVolume.Value
    End Sub

    ''' <summary>
    ''' Plays the sample text with the voice chosen in the list. It uses the sliders' current rate
    ''' and volume, not the saved ones. If no voice is selected, Items(-1) throws and nothing is
    ''' spoken.
    ''' </summary>
    Private Sub cmdTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim mySpVoice As New SpVoice
        Dim myToken As SpObjectToken = Nothing
        Try
            If curConf.printEngine(True, 409) Then
            End If
            ' The first token whose description matches the selected item is used, and Exit For
            ' stops the search. Speak is called without flags, so it returns only after the sample
            ' has been spoken.
            For Each myToken In mySpVoice.GetVoices
                If myToken.GetDescription() = cbxChooseVoice.Items(cbxChooseVoice.SelectedIndex) Then
                    mySpVoice.Voice = myToken
                    mySpVoice.Rate = Me.TrackBarRate.Value
                    mySpVoice.Volume = Me.TrackBarVolume.Value
                    mySpVoice.Speak(Me.txtSample.Text)
                    Exit For
                End If
            Next
            If True Then
                curConf.printEngine(False, "409")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applied at once rather than on Apply, so Cancel does not undo it. readSettings also triggers
    ''' this when it shows a stored value different from the current check state.
    ''' </summary>
    Private Sub chkStartWithWindows_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStartWithWindows.CheckedChanged
        Try
            inConf.addToRun = chkStartWithWindows.Checked
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A typed folder that does not exist is created first so the dialog can open on it. If the
    ''' text is empty, CreateDirectory throws and the dialog is not shown. The dialog's result is
    ''' not checked; on Cancel, SelectedPath keeps the preset folder, so the text stays the same.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Try
            FolderBrowserDialog1.Description = inConf.programLanguage.curLanguage.selBackupDir
            If Not Directory.Exists(txtBackupDirectory.Text) Then
                Directory.CreateDirectory(txtBackupDirectory.Text)
            End If
            FolderBrowserDialog1.SelectedPath = txtBackupDirectory.Text
            FolderBrowserDialog1.ShowDialog()
            txtBackupDirectory.Text = FolderBrowserDialog1.SelectedPath
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TrackBarCellPhoneMinutes_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarCellPhoneMinutes.Scroll
        Try
            lblCallMinutes.text = inConf.programLanguage.curLanguage.callCellPhone & TrackBarCellPhoneMinutes.Value & inConf.programLanguage.curLanguage.Mins
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TrackBarScheduledDays_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarScheduledDays.Scroll
        lblScheduleDays.text = inConf.programLanguage.curLanguage.nextScheduleDay & TrackBarScheduledDays.Value & inConf.programLanguage.curLanguage.scheduleDays
    End Sub

    Private Sub TrackBarPromptSecs_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarPromptSecs.Scroll
        lblPromptSecs.text = inConf.programLanguage.curLanguage.promptIn & TrackBarPromptSecs.Value & inConf.programLanguage.curLanguage.promptSeconds
    End Sub

    ''' <summary>
    ''' The message shows the text that CompactandRepair returns. The main form then reloads its
    ''' reminder types from the database.
    ''' </summary>
    Private Sub cmdCompact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCompact.Click
        VRForm.generalMessage(inConf.CompactandRepair(VRForm, False), inConf.programLanguage.curLanguage.dataRepair, 2000, False, True)
        VRForm.fillReminderType()
    End Sub

    Private Sub cmdBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        ' The message shows the text that doBackup returns. The reminder types are then reloaded.
        VRForm.generalMessage(inConf.doBackup(), inConf.programLanguage.curLanguage.backup, 2000, False, True)
        VRForm.fillReminderType()
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        ' Restore replaces the data, so the main form reloads both its reminder list and its
        ' reminder types.
        VRForm.generalMessage(inConf.doRestore(), inConf.programLanguage.curLanguage.restore, 2000, False, True)
        VRForm.refreshReminderList()
        VRForm.fillReminderType()
    End Sub

    Private Sub TrackBarMinbCalls_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarMinbCalls.Scroll
        Try
            ' Live value for minutes between calls. It is stored only by writeSettings.
            lblMbetweenCalls.text = inConf.programLanguage.curLanguage.minBetweenCalls & TrackBarMinbCalls.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TrackBarMaxMinperCall_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarMaxMinperCall.Scroll
        Try
            ' Live value for maximum minutes per call.
            lblMaxMinperCall.text = inConf.programLanguage.curLanguage.maxMinsperCall & TrackBarMaxMinperCall.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TrackBarReminderRetry_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarReminderRetry.Scroll
        Try
            ' Built as prefix, value and minutes text, the same as in readSettings and
            ' changeLanguage.
            lblReminderRetry.Text = inConf.programLanguage.curLanguage.reminderRetryIn & TrackBarReminderRetry.Value & inConf.programLanguage.curLanguage.Mins
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdCheckup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCheckup.Click
        doCheck()
    End Sub
    ''' <summary>
    ''' Compares the running version with the one the update service reports, and offers a download
    ''' when the service's number is higher.
    ''' </summary>
    Public Sub doCheck()
        Dim curVersion As String = Nothing
        Dim iVer As Integer = 0
        ' The running version's Major, Minor and Build are joined as text and parsed. Version
        ' 1.2.3 becomes "123", which is 123. Version 1.10.0 becomes "1100", so the comparison is
        ' on the joined digits, not part by part.
        Dim dVer As Integer = Integer.Parse(My.Application.Info.Version.Major & My.Application.Info.Version.Minor & My.Application.Info.Version.Build)
        Dim regKey As RegistryKey = Nothing
        Try
            VRForm.generalMessage(inConf.programLanguage.curLanguage.checkingVersion, Nothing, 2000, False, True)
            ' The fetched text must parse as an integer. If it does not, Parse throws and the
            ' outer Catch ends the check after the first message.
            curVersion = curConf.rURL("http://www.updates.example/versions/curversion.msi")
            iVer = Integer.Parse(curVersion)
            VRForm.generalMessage(inConf.programLanguage.curLanguage.foundVersion & curVersion, Nothing, 2000, False, True)
            ' For example, a fetched "124" against a running 123 counts as newer. Equal or lower
            ' numbers report that no version was found.
            If iVer > dVer Then
                VRForm.generalMessage(inConf.programLanguage.curLanguage.foundVersion, Nothing, 2000, False, True)
                ' The dotted version in the prompt is built from the first three characters: "124"
                ' shows as 1.2.4. A shorter string throws, and the outer Catch ends the check.
                If MsgBox(inConf.programLanguage.curLanguage.thereIsHigherVersion & curVersion(0) & "." & curVersion(1) & "." & curVersion(2) & inConf.programLanguage.curLanguage.wouldUpdate, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The progress form stays open during the download and registry writes. It is
                    ' closed on both the success path and the failure path.
                    Dim progressForm As New frmProgress()
                    progressForm.Show()
                    Try
                        VRForm.StatusBar.Text = "Downloading update for Voice Edition"
                        If True Then
                            ' The download is saved as drupdate.dru in the program's folder.
                            ' tmrUpdate, started by doUpdate, waits for drupdate.exe in that same
                            ' folder.
                            My.Computer.Network.DownloadFile("http://www.updates.example/versionupdate/drvoice.msi", inConf.curDirectory + "\drupdate.dru", "USERNAME_PLACEHOLDER", "PASSWORD_PLACEHOLDER")
                        End If
                        ' The new version is recorded once it is downloaded.
                        regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                        ' CreateSubKey opens the key if it already exists, so this works on repeat
                        ' updates. The key is closed and reopened writable to set the value.
                        ' Writing under LocalMachine needs administrator rights; a failure goes to
                        ' the inner Catch, which shows the error text.
                        regKey.CreateSubKey(curConf.getCorpAppName() + "\Credentials").Close()
                        regKey.Close()
                        regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" + curConf.getCorpAppName() + "\Credentials", True)
                        ' The recorded version uses the same dotted form as the prompt, for
                        ' example 1.2.4.
                        regKey.SetValue("Version", curVersion(0) & "." & curVersion(1) & "." & curVersion(2))
                        regKey.Close()
                        VRForm.StatusBar.Text = Me.inConf.programLanguage.curLanguage.downloadDone
                        ' Starts waiting for the updater once the version has been recorded.
                        doUpdate()
                        progressForm.Close()
                    Catch ex As Exception
                        progressForm.Close()
                        VRForm.generalMessage(ex.Message, Nothing, 2000, False, True)
                    End Try
                End If
            Else
                VRForm.generalMessage(Me.inConf.programLanguage.curLanguage.foundNoVersion, Nothing, 2000, False, True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enables tmrUpdate. Its tick turns the timer off and either launches the updater or calls
    ''' this method again. The result is a poll, one check per interval, until drupdate.exe exists.
    ''' </summary>
    Private Sub doUpdate()
        Try
            tmrUpdate.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The timer is turned off first, so one tick runs at a time. It is restarted only through
    ''' doUpdate while the file is still missing.
    ''' </summary>
    Private Sub tmrUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdate.Tick
        Try
            tmrUpdate.Enabled = False
            If System.IO.File.Exists(inConf.curDirectory + "\drupdate.exe") Then
                VRForm.StatusBar.Text = "Preparing to restart Direct Reminder..."
                runUpdate()
            Else
                doUpdate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shell starts the updater without waiting for it. tmrTerminate then ends this program on its
    ''' next tick, which gives the updater time to start.
    ''' </summary>
    Private Sub runUpdate()
        Try
            ' The updater of the program's own folder, where the update was downloaded.
            Shell(inConf.curDirectory + "\drupdate.exe", AppWinStyle.NormalFocus)
            tmrTerminate.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The End statement stops the whole process at once, so this program exits while the updater
    ''' keeps running.
    ''' </summary>
    Private Sub tmrTerminate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTerminate.Tick
        End
    End Sub

    'switch the program's language, once readSettings has filled the list
    Private Sub cbxLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Parses the selected name back to the enum, switches the language tables, then relabels
        ' this form and the main form. The interval lists are filled only by updateLists, which
        ' this handler does not call.
        Try
            If loadedLanguage Then
                inConf.curLanguage = [Enum].Parse(GetType(language.Language), cbxLanguage.SelectedItem.ToString)
                inConf.programLanguage.selLanguage(inConf.curLanguage)
                ' On this, the UI thread, as the controls they change need.
                changeLanguage()
                VRForm.changeLanguage()
            End If
        Catch ex As Exception
        End Try
    End Sub

    'change the language on this form
    Private Sub changeLanguage()
        ' Sets every caption from the current language tables. The slider labels are written last
        ' with prefix, current value and suffix, so the numbers survive a relabel. A rate slider
        ' at 3 reads the rate text followed by 3.
        Try
            'change tabbs 
            Me.General.Text = inConf.programLanguage.curLanguage.tabLabelsGeneral
            Me.GroupBox9.Text = inConf.programLanguage.curLanguage.defaultViewMode
            Me.optCalendarMode.Text = inConf.programLanguage.curLanguage.calendarViewMode
            Me.optListMode.Text = inConf.programLanguage.curLanguage.listViewMode
            Me.GroupBox3.Text = inConf.programLanguage.curLanguage.taskBarIcon
            Me.optReviewReminder.Text = inConf.programLanguage.curLanguage.reviewReminder
            Me.optAddReminder.Text = inConf.programLanguage.curLanguage.addReminder
            Me.chkenableTimeReminder.Text = inConf.programLanguage.curLanguage.enableTimeReminders
            Me.chkMinimized.Text = inConf.programLanguage.curLanguage.startMinimized
            Me.chkStartWithWindows.Text = inConf.programLanguage.curLanguage.startWithWindows
            Me.chkCloseToTaskBar.Text = inConf.programLanguage.curLanguage.closeToTaskBar
            Me.chkenableVoicePrompts.Text = inConf.programLanguage.curLanguage.enableVoicePrompts
            Me.chkenablePhoneReminders.Text = inConf.programLanguage.curLanguage.enablePhoneReminders
            Me.Connection.Text = inConf.programLanguage.curLanguage.tabLabelsConnections
            Me.lblMaxMinperCall.Text = inConf.programLanguage.curLanguage.maxMinsperCall
            Me.lblMbetweenCalls.Text = inConf.programLanguage.curLanguage.minBetweenCalls
            Me.Label3.Text = inConf.programLanguage.curLanguage.selectedDevice
            Me.prompts.Text = inConf.programLanguage.curLanguage.tabLabelsPrompts
            Me.chkIncludeMsgOriginator.Text = inConf.programLanguage.curLanguage.includeOriginator
            Me.chkEnableMissKeyPrompt.Text = inConf.programLanguage.curLanguage.enableInvalidKeyP
            Me.chkEnableGreetingPrompt.Text = inConf.programLanguage.curLanguage.enableGreetingsPrompt
            Me.chkGoodByePrompt.Text = inConf.programLanguage.curLanguage.enableGoodByePrompt
            Me.Reminders.Text = inConf.programLanguage.curLanguage.reminders
            ' Plain captions here; the value-bearing versions written at the end replace them.
            Me.lblVoiceVolume.Text = inConf.programLanguage.curLanguage.volume
            Me.lblVoiceRate.Text = inConf.programLanguage.curLanguage.rate
            Me.Label2.Text = inConf.programLanguage.curLanguage.defaultReminderType
            Me.chkMinuteSlider.Text = inConf.programLanguage.curLanguage.minuteSlider
            Me.Label1.Text = inConf.programLanguage.curLanguage.language
            Me.chkIncludeDate.Text = inConf.programLanguage.curLanguage.includeDate
            ' The sample text resets to the language's preview phrase each time the language
            ' changes.
            Me.txtSample.Text = inConf.programLanguage.curLanguage.voicePreview
            Me.cmdTest.Text = inConf.programLanguage.curLanguage.playBtn
            Me.Backup.Text = inConf.programLanguage.curLanguage.tabLabelsBackup
            Me.cmdRestore.Text = inConf.programLanguage.curLanguage.restoreBtn
            Me.cmdCompact.Text = inConf.programLanguage.curLanguage.flushBtn
            Me.cmdBackup.Text = inConf.programLanguage.curLanguage.backupBtn
            Me.cmdBrowse.Text = inConf.programLanguage.curLanguage.browseBtn
            Me.Label5.Text = inConf.programLanguage.curLanguage.dataBackupDir
            Me.chkautomaticDataCompact.Text = inConf.programLanguage.curLanguage.enableAutDataCleanup
            Me.lblBackupInterval.Text = inConf.programLanguage.curLanguage.dataBackupInt
            Me.chkautomaticDataBackup.Text = inConf.programLanguage.curLanguage.enableAutDataBackup
            Me.TabUpdate.Text = inConf.programLanguage.curLanguage.tabLabelsUpdate
            Me.Label7.Text = inConf.programLanguage.curLanguage.updateDescription
            Me.cmdCheckup.Text = inConf.programLanguage.curLanguage.checkUpdateBtn
            Me.GroupBox13.Text = inConf.programLanguage.curLanguage.updateMethod
            Me.Label4.Text = inConf.programLanguage.curLanguage.updateCheckInt
            Me.optAutomaticUpdate.Text = inConf.programLanguage.curLanguage.checkAut
            Me.optManualUpdate.Text = inConf.programLanguage.curLanguage.checkManually
            Me.cmdApply.Text = inConf.programLanguage.curLanguage.applyBtn
            ' Resetting this caption also ends Undo mode, because cmdApply_Click and
            ' cmdCancel_Click compare it with the undo text.
            Me.cmdCancel.Text = inConf.programLanguage.curLanguage.cancelBtn
            Me.cmdOK.Text = inConf.programLanguage.curLanguage.okBtn
            Me.Text = inConf.programLanguage.curLanguage.settingsPanel
            Me.Label8.Text = inConf.programLanguage.curLanguage.chooseVoice
            Me.Label9.Text = inConf.programLanguage.curLanguage.timeReminderInterval
            ' The prompt boxes receive the language's default prompts. On load, readSettings runs
            ' afterwards and puts the stored prompts back. A later language switch leaves the
            ' defaults in the boxes.
            Me.txtgoodByePrompt.Text = inConf.programLanguage.curLanguage.goodByePrompt
            Me.txtEnableGreetingPrompt.Text = inConf.programLanguage.curLanguage.greetingPrompt
            Me.txtMissKeyPrompt.Text = inConf.programLanguage.curLanguage.missKeyPrompt
            Me.lblReminderRetry.Text = inConf.programLanguage.curLanguage.reminderRetryIn & TrackBarReminderRetry.Value & inConf.programLanguage.curLanguage.Mins
            lblMaxMinperCall.Text = inConf.programLanguage.curLanguage.maxMinsperCall & TrackBarMaxMinperCall.Value
            Me.lblMbetweenCalls.Text = inConf.programLanguage.curLanguage.minBetweenCalls & TrackBarMinbCalls.Value
            Me.lblPromptSecs.text = inConf.programLanguage.curLanguage.promptIn & TrackBarPromptSecs.Value & inConf.programLanguage.curLanguage.promptSeconds
            Me.lblScheduleDays.text = inConf.programLanguage.curLanguage.nextScheduleDay & TrackBarScheduledDays.Value & inConf.programLanguage.curLanguage.scheduleDays
            lblCallMinutes.text = inConf.programLanguage.curLanguage.callCellPhone & TrackBarCellPhoneMinutes.Value & inConf.programLanguage.curLanguage.Mins
            lblVoiceVolume.text = inConf.programLanguage.curLanguage.volume & TrackBarVolume.Value
            lblVoiceRate.text = inConf.programLanguage.curLanguage.rate & TrackBarRate.Value
            lblPromptSecs.text = inConf.programLanguage.curLanguage.promptIn & TrackBarPromptSecs.Value & inConf.programLanguage.curLanguage.promptSeconds
        Catch ex As Exception
        End Try
    End Sub

    'update dropdown lists
    Private Sub updateLists()
        ' Fills the three interval lists with the names in the current language. Each is then
        ' selected by the stored enum value through CInt, so a stored 2 selects the third name.
        ' The localized enums must list their names in the same order as the curConf ones. A
        ' language with no case here leaves the lists unfilled.
        Try
            Select Case inConf.curLanguage
                Case language.Language.English
                    cbxUpdateInterval.DataSource = [Enum].GetNames(GetType(curConf.updateInterval))
                    ' An index outside the list's range throws, and the lists that follow are
                    ' skipped.
                    cbxUpdateInterval.SelectedIndex = CInt(inConf.selectedUpdate)
                    cbxTimeInterval.DataSource = [Enum].GetNames(GetType(curConf.timeInterval))
                    cbxTimeInterval.SelectedIndex = CInt(inConf.timeReminderInterval)
                    cbxBackupInterval.DataSource = [Enum].GetNames(GetType(curConf.backupInterval))
                    cbxBackupInterval.SelectedIndex = CInt(inConf.backupIntervalProperty)
                Case language.Language.Español
                    cbxUpdateInterval.DataSource = [Enum].GetNames(GetType(language.updateInterval_Spa))
                    cbxUpdateInterval.SelectedIndex = CInt(inConf.selectedUpdate)
                    cbxTimeInterval.DataSource = [Enum].GetNames(GetType(language.timeInterval_Spa))
                    cbxTimeInterval.SelectedIndex = CInt(inConf.timeReminderInterval)
                    cbxBackupInterval.DataSource = [Enum].GetNames(GetType(language.backupInterval_Spa))
                    cbxBackupInterval.SelectedIndex = CInt(inConf.backupIntervalProperty)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Relabels the form from the current language tables.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        changeLanguage()
    End Sub
End Class
