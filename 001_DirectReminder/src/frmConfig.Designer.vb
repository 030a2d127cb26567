<Global.System.Runtime.InteropServices.ComVisibleAttribute(False)> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.OptionsTab = New System.Windows.Forms.TabControl
        Me.General = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.optCalendarMode = New System.Windows.Forms.RadioButton
        Me.optListMode = New System.Windows.Forms.RadioButton
        Me.lblScheduleDays = New System.Windows.Forms.Label
        Me.TrackBarScheduledDays = New System.Windows.Forms.TrackBar
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optReviewReminder = New System.Windows.Forms.RadioButton
        Me.optAddReminder = New System.Windows.Forms.RadioButton
        Me.cbxTimeInterval = New System.Windows.Forms.ComboBox
        Me.chkenableTimeReminder = New System.Windows.Forms.CheckBox
        Me.chkMinimized = New System.Windows.Forms.CheckBox
        Me.chkStartWithWindows = New System.Windows.Forms.CheckBox
        Me.chkCloseToTaskBar = New System.Windows.Forms.CheckBox
        Me.chkenableVoicePrompts = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkenablePhoneReminders = New System.Windows.Forms.CheckBox
        Me.Connection = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TrackBarMaxMinperCall = New System.Windows.Forms.TrackBar
        Me.lblMaxMinperCall = New System.Windows.Forms.Label
        Me.lblMbetweenCalls = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TrackBarMinbCalls = New System.Windows.Forms.TrackBar
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TrackBarPromptSecs = New System.Windows.Forms.TrackBar
        Me.TrackBarCellPhoneMinutes = New System.Windows.Forms.TrackBar
        Me.lblCallMinutes = New System.Windows.Forms.Label
        Me.cbxDevices = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPromptSecs = New System.Windows.Forms.Label
        Me.prompts = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkIncludeMsgOriginator = New System.Windows.Forms.CheckBox
        Me.txtMissKeyPrompt = New System.Windows.Forms.TextBox
        Me.txtEnableGreetingPrompt = New System.Windows.Forms.TextBox
        Me.txtgoodByePrompt = New System.Windows.Forms.TextBox
        Me.chkEnableMissKeyPrompt = New System.Windows.Forms.CheckBox
        Me.chkEnableGreetingPrompt = New System.Windows.Forms.CheckBox
        Me.chkGoodByePrompt = New System.Windows.Forms.CheckBox
        Me.Reminders = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.TrackBarReminderRetry = New System.Windows.Forms.TrackBar
        Me.lblReminderRetry = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.lblVoiceVolume = New System.Windows.Forms.Label
        Me.TrackBarVolume = New System.Windows.Forms.TrackBar
        Me.lblVoiceRate = New System.Windows.Forms.Label
        Me.TrackBarRate = New System.Windows.Forms.TrackBar
        Me.cbxDefaultType = New System.Windows.Forms.ComboBox
        Me.ReminderTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VoiceReminderDS = New DirectReminder.ProgramDS
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkMinuteSlider = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbxLanguage = New System.Windows.Forms.ComboBox
        Me.cbxChooseVoice = New System.Windows.Forms.ComboBox
        Me.chkIncludeDate = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSample = New System.Windows.Forms.TextBox
        Me.cmdTest = New System.Windows.Forms.Button
        Me.Backup = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdRestore = New System.Windows.Forms.Button
        Me.cmdCompact = New System.Windows.Forms.Button
        Me.cmdBackup = New System.Windows.Forms.Button
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.txtBackupDirectory = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbxBackupInterval = New System.Windows.Forms.ComboBox
        Me.chkautomaticDataCompact = New System.Windows.Forms.CheckBox
        Me.lblBackupInterval = New System.Windows.Forms.Label
        Me.chkautomaticDataBackup = New System.Windows.Forms.CheckBox
        Me.TabUpdate = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdCheckup = New System.Windows.Forms.Button
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.cbxUpdateInterval = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.optAutomaticUpdate = New System.Windows.Forms.RadioButton
        Me.optManualUpdate = New System.Windows.Forms.RadioButton
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ReminderTypeTableAdapter = New DirectReminder.ProgramDSTableAdapters.ReminderTypeTableAdapter
        Me.tmrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTerminate = New System.Windows.Forms.Timer(Me.components)
        Me.OptionsTab.SuspendLayout()
        Me.General.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.TrackBarScheduledDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Connection.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.TrackBarMaxMinperCall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.TrackBarMinbCalls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.TrackBarPromptSecs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarCellPhoneMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.prompts.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Reminders.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.TrackBarReminderRetry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.TrackBarVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReminderTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoiceReminderDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Backup.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabUpdate.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptionsTab
        '
        Me.OptionsTab.Controls.Add(Me.General)
        Me.OptionsTab.Controls.Add(Me.Connection)
        Me.OptionsTab.Controls.Add(Me.prompts)
        Me.OptionsTab.Controls.Add(Me.Reminders)
        Me.OptionsTab.Controls.Add(Me.Backup)
        Me.OptionsTab.Controls.Add(Me.TabUpdate)
        Me.OptionsTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.OptionsTab.Location = New System.Drawing.Point(0, 0)
        Me.OptionsTab.Name = "OptionsTab"
        Me.OptionsTab.SelectedIndex = 0
        Me.OptionsTab.Size = New System.Drawing.Size(329, 280)
        Me.OptionsTab.TabIndex = 0
        '
        'General
        '
        Me.General.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.General.Controls.Add(Me.GroupBox1)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(321, 254)
        Me.General.TabIndex = 0
        Me.General.Text = "General"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.lblScheduleDays)
        Me.GroupBox1.Controls.Add(Me.TrackBarScheduledDays)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.cbxTimeInterval)
        Me.GroupBox1.Controls.Add(Me.chkenableTimeReminder)
        Me.GroupBox1.Controls.Add(Me.chkMinimized)
        Me.GroupBox1.Controls.Add(Me.chkStartWithWindows)
        Me.GroupBox1.Controls.Add(Me.chkCloseToTaskBar)
        Me.GroupBox1.Controls.Add(Me.chkenableVoicePrompts)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.chkenablePhoneReminders)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(305, 242)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.optCalendarMode)
        Me.GroupBox9.Controls.Add(Me.optListMode)
        Me.GroupBox9.Location = New System.Drawing.Point(13, 126)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(277, 37)
        Me.GroupBox9.TabIndex = 24
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Default Mode"
        '
        'optCalendarMode
        '
        Me.optCalendarMode.AutoSize = True
        Me.optCalendarMode.Location = New System.Drawing.Point(7, 14)
        Me.optCalendarMode.Name = "optCalendarMode"
        Me.optCalendarMode.Size = New System.Drawing.Size(133, 17)
        Me.optCalendarMode.TabIndex = 1
        Me.optCalendarMode.TabStop = True
        Me.optCalendarMode.Text = "Enable Calendar Mode"
        Me.optCalendarMode.UseVisualStyleBackColor = True
        '
        'optListMode
        '
        Me.optListMode.AutoSize = True
        Me.optListMode.Location = New System.Drawing.Point(158, 14)
        Me.optListMode.Name = "optListMode"
        Me.optListMode.Size = New System.Drawing.Size(107, 17)
        Me.optListMode.TabIndex = 0
        Me.optListMode.TabStop = True
        Me.optListMode.Text = "Enable List Mode"
        Me.optListMode.UseVisualStyleBackColor = True
        '
        'lblScheduleDays
        '
        Me.lblScheduleDays.AutoSize = True
        Me.lblScheduleDays.Location = New System.Drawing.Point(13, 207)
        Me.lblScheduleDays.Name = "lblScheduleDays"
        Me.lblScheduleDays.Size = New System.Drawing.Size(127, 13)
        Me.lblScheduleDays.TabIndex = 23
        Me.lblScheduleDays.Text = "Next schedule in xx days:"
        '
        'TrackBarScheduledDays
        '
        Me.TrackBarScheduledDays.Location = New System.Drawing.Point(150, 199)
        Me.TrackBarScheduledDays.Maximum = 30
        Me.TrackBarScheduledDays.Name = "TrackBarScheduledDays"
        Me.TrackBarScheduledDays.Size = New System.Drawing.Size(140, 45)
        Me.TrackBarScheduledDays.TabIndex = 22
        Me.TrackBarScheduledDays.Value = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optReviewReminder)
        Me.GroupBox3.Controls.Add(Me.optAddReminder)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 83)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(277, 37)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "TaskBar Icon DoubleClick"
        '
        'optReviewReminder
        '
        Me.optReviewReminder.AutoSize = True
        Me.optReviewReminder.Location = New System.Drawing.Point(158, 15)
        Me.optReviewReminder.Name = "optReviewReminder"
        Me.optReviewReminder.Size = New System.Drawing.Size(114, 17)
        Me.optReviewReminder.TabIndex = 1
        Me.optReviewReminder.TabStop = True
        Me.optReviewReminder.Text = "Review Reminders"
        Me.optReviewReminder.UseVisualStyleBackColor = True
        '
        'optAddReminder
        '
        Me.optAddReminder.AutoSize = True
        Me.optAddReminder.Location = New System.Drawing.Point(6, 15)
        Me.optAddReminder.Name = "optAddReminder"
        Me.optAddReminder.Size = New System.Drawing.Size(92, 17)
        Me.optAddReminder.TabIndex = 0
        Me.optAddReminder.TabStop = True
        Me.optAddReminder.Text = "Add Reminder"
        Me.optAddReminder.UseVisualStyleBackColor = True
        '
        'cbxTimeInterval
        '
        Me.cbxTimeInterval.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxTimeInterval.FormattingEnabled = True
        Me.cbxTimeInterval.Location = New System.Drawing.Point(159, 174)
        Me.cbxTimeInterval.Name = "cbxTimeInterval"
        Me.cbxTimeInterval.Size = New System.Drawing.Size(127, 21)
        Me.cbxTimeInterval.TabIndex = 18
        '
        'chkenableTimeReminder
        '
        Me.chkenableTimeReminder.AutoSize = True
        Me.chkenableTimeReminder.Location = New System.Drawing.Point(13, 40)
        Me.chkenableTimeReminder.Name = "chkenableTimeReminder"
        Me.chkenableTimeReminder.Size = New System.Drawing.Size(133, 17)
        Me.chkenableTimeReminder.TabIndex = 10
        Me.chkenableTimeReminder.Text = "Enable Time Reminder"
        Me.chkenableTimeReminder.UseVisualStyleBackColor = True
        '
        'chkMinimized
        '
        Me.chkMinimized.AutoSize = True
        Me.chkMinimized.Location = New System.Drawing.Point(169, 40)
        Me.chkMinimized.Name = "chkMinimized"
        Me.chkMinimized.Size = New System.Drawing.Size(97, 17)
        Me.chkMinimized.TabIndex = 17
        Me.chkMinimized.Text = "Start Minimized"
        Me.chkMinimized.UseVisualStyleBackColor = True
        '
        'chkStartWithWindows
        '
        Me.chkStartWithWindows.AutoSize = True
        Me.chkStartWithWindows.Location = New System.Drawing.Point(169, 63)
        Me.chkStartWithWindows.Name = "chkStartWithWindows"
        Me.chkStartWithWindows.Size = New System.Drawing.Size(120, 17)
        Me.chkStartWithWindows.TabIndex = 16
        Me.chkStartWithWindows.Text = "Start With Windows"
        Me.chkStartWithWindows.UseVisualStyleBackColor = True
        '
        'chkCloseToTaskBar
        '
        Me.chkCloseToTaskBar.AutoSize = True
        Me.chkCloseToTaskBar.Location = New System.Drawing.Point(169, 17)
        Me.chkCloseToTaskBar.Name = "chkCloseToTaskBar"
        Me.chkCloseToTaskBar.Size = New System.Drawing.Size(111, 17)
        Me.chkCloseToTaskBar.TabIndex = 15
        Me.chkCloseToTaskBar.Text = "Close To TaskBar"
        Me.chkCloseToTaskBar.UseVisualStyleBackColor = True
        '
        'chkenableVoicePrompts
        '
        Me.chkenableVoicePrompts.AutoSize = True
        Me.chkenableVoicePrompts.Location = New System.Drawing.Point(13, 63)
        Me.chkenableVoicePrompts.Name = "chkenableVoicePrompts"
        Me.chkenableVoicePrompts.Size = New System.Drawing.Size(130, 17)
        Me.chkenableVoicePrompts.TabIndex = 14
        Me.chkenableVoicePrompts.Text = "Enable Voice Prompts"
        Me.chkenableVoicePrompts.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 177)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Time Reminder Interval:"
        '
        'chkenablePhoneReminders
        '
        Me.chkenablePhoneReminders.AutoSize = True
        Me.chkenablePhoneReminders.Location = New System.Drawing.Point(13, 17)
        Me.chkenablePhoneReminders.Name = "chkenablePhoneReminders"
        Me.chkenablePhoneReminders.Size = New System.Drawing.Size(146, 17)
        Me.chkenablePhoneReminders.TabIndex = 9
        Me.chkenablePhoneReminders.Text = "Enable Phone Reminders"
        Me.chkenablePhoneReminders.UseVisualStyleBackColor = True
        '
        'Connection
        '
        Me.Connection.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Connection.Controls.Add(Me.GroupBox6)
        Me.Connection.Location = New System.Drawing.Point(4, 22)
        Me.Connection.Name = "Connection"
        Me.Connection.Padding = New System.Windows.Forms.Padding(3)
        Me.Connection.Size = New System.Drawing.Size(321, 254)
        Me.Connection.TabIndex = 1
        Me.Connection.Text = "Connection"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TrackBarMaxMinperCall)
        Me.GroupBox6.Controls.Add(Me.lblMaxMinperCall)
        Me.GroupBox6.Controls.Add(Me.lblMbetweenCalls)
        Me.GroupBox6.Controls.Add(Me.GroupBox8)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Controls.Add(Me.TrackBarCellPhoneMinutes)
        Me.GroupBox6.Controls.Add(Me.lblCallMinutes)
        Me.GroupBox6.Controls.Add(Me.cbxDevices)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.lblPromptSecs)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(305, 242)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        '
        'TrackBarMaxMinperCall
        '
        Me.TrackBarMaxMinperCall.Location = New System.Drawing.Point(131, 170)
        Me.TrackBarMaxMinperCall.Minimum = 3
        Me.TrackBarMaxMinperCall.Name = "TrackBarMaxMinperCall"
        Me.TrackBarMaxMinperCall.Size = New System.Drawing.Size(168, 45)
        Me.TrackBarMaxMinperCall.TabIndex = 20
        Me.TrackBarMaxMinperCall.Value = 3
        '
        'lblMaxMinperCall
        '
        Me.lblMaxMinperCall.AutoSize = True
        Me.lblMaxMinperCall.Location = New System.Drawing.Point(13, 181)
        Me.lblMaxMinperCall.Name = "lblMaxMinperCall"
        Me.lblMaxMinperCall.Size = New System.Drawing.Size(92, 13)
        Me.lblMaxMinperCall.TabIndex = 19
        Me.lblMaxMinperCall.Text = "Max Minutes/Call:"
        '
        'lblMbetweenCalls
        '
        Me.lblMbetweenCalls.AutoSize = True
        Me.lblMbetweenCalls.Location = New System.Drawing.Point(13, 139)
        Me.lblMbetweenCalls.Name = "lblMbetweenCalls"
        Me.lblMbetweenCalls.Size = New System.Drawing.Size(102, 13)
        Me.lblMbetweenCalls.TabIndex = 18
        Me.lblMbetweenCalls.Text = "Mins Between Calls:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TrackBarMinbCalls)
        Me.GroupBox8.Location = New System.Drawing.Point(131, 130)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(161, 31)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        '
        'TrackBarMinbCalls
        '
        Me.TrackBarMinbCalls.Location = New System.Drawing.Point(0, 0)
        Me.TrackBarMinbCalls.Minimum = 2
        Me.TrackBarMinbCalls.Name = "TrackBarMinbCalls"
        Me.TrackBarMinbCalls.Size = New System.Drawing.Size(168, 45)
        Me.TrackBarMinbCalls.TabIndex = 0
        Me.TrackBarMinbCalls.Value = 2
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TrackBarPromptSecs)
        Me.GroupBox7.Location = New System.Drawing.Point(131, 59)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(162, 30)
        Me.GroupBox7.TabIndex = 16
        Me.GroupBox7.TabStop = False
        '
        'TrackBarPromptSecs
        '
        Me.TrackBarPromptSecs.Location = New System.Drawing.Point(0, 0)
        Me.TrackBarPromptSecs.Name = "TrackBarPromptSecs"
        Me.TrackBarPromptSecs.Size = New System.Drawing.Size(168, 45)
        Me.TrackBarPromptSecs.TabIndex = 10
        Me.TrackBarPromptSecs.Value = 10
        '
        'TrackBarCellPhoneMinutes
        '
        Me.TrackBarCellPhoneMinutes.Location = New System.Drawing.Point(131, 91)
        Me.TrackBarCellPhoneMinutes.Name = "TrackBarCellPhoneMinutes"
        Me.TrackBarCellPhoneMinutes.Size = New System.Drawing.Size(168, 45)
        Me.TrackBarCellPhoneMinutes.TabIndex = 15
        Me.TrackBarCellPhoneMinutes.Value = 5
        '
        'lblCallMinutes
        '
        Me.lblCallMinutes.AutoSize = True
        Me.lblCallMinutes.Location = New System.Drawing.Point(13, 103)
        Me.lblCallMinutes.Name = "lblCallMinutes"
        Me.lblCallMinutes.Size = New System.Drawing.Size(119, 13)
        Me.lblCallMinutes.TabIndex = 14
        Me.lblCallMinutes.Text = "Call cellphone in xx min:"
        '
        'cbxDevices
        '
        Me.cbxDevices.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxDevices.FormattingEnabled = True
        Me.cbxDevices.Location = New System.Drawing.Point(131, 29)
        Me.cbxDevices.Name = "cbxDevices"
        Me.cbxDevices.Size = New System.Drawing.Size(164, 21)
        Me.cbxDevices.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Selected Device:"
        '
        'lblPromptSecs
        '
        Me.lblPromptSecs.AutoSize = True
        Me.lblPromptSecs.Location = New System.Drawing.Point(13, 71)
        Me.lblPromptSecs.Name = "lblPromptSecs"
        Me.lblPromptSecs.Size = New System.Drawing.Size(112, 13)
        Me.lblPromptSecs.TabIndex = 11
        Me.lblPromptSecs.Text = "Prompt in xx Seconds:"
        '
        'prompts
        '
        Me.prompts.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.prompts.Controls.Add(Me.GroupBox5)
        Me.prompts.Location = New System.Drawing.Point(4, 22)
        Me.prompts.Name = "prompts"
        Me.prompts.Size = New System.Drawing.Size(321, 254)
        Me.prompts.TabIndex = 2
        Me.prompts.Text = "Prompts"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkIncludeMsgOriginator)
        Me.GroupBox5.Controls.Add(Me.txtMissKeyPrompt)
        Me.GroupBox5.Controls.Add(Me.txtEnableGreetingPrompt)
        Me.GroupBox5.Controls.Add(Me.txtgoodByePrompt)
        Me.GroupBox5.Controls.Add(Me.chkEnableMissKeyPrompt)
        Me.GroupBox5.Controls.Add(Me.chkEnableGreetingPrompt)
        Me.GroupBox5.Controls.Add(Me.chkGoodByePrompt)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(305, 248)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        '
        'chkIncludeMsgOriginator
        '
        Me.chkIncludeMsgOriginator.AutoSize = True
        Me.chkIncludeMsgOriginator.Location = New System.Drawing.Point(9, 196)
        Me.chkIncludeMsgOriginator.Name = "chkIncludeMsgOriginator"
        Me.chkIncludeMsgOriginator.Size = New System.Drawing.Size(200, 17)
        Me.chkIncludeMsgOriginator.TabIndex = 13
        Me.chkIncludeMsgOriginator.Text = "Include Reminder Originator on Calls."
        Me.chkIncludeMsgOriginator.UseVisualStyleBackColor = True
        '
        'txtMissKeyPrompt
        '
        Me.txtMissKeyPrompt.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtMissKeyPrompt.Location = New System.Drawing.Point(9, 161)
        Me.txtMissKeyPrompt.Name = "txtMissKeyPrompt"
        Me.txtMissKeyPrompt.Size = New System.Drawing.Size(282, 20)
        Me.txtMissKeyPrompt.TabIndex = 12
        '
        'txtEnableGreetingPrompt
        '
        Me.txtEnableGreetingPrompt.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtEnableGreetingPrompt.Location = New System.Drawing.Point(9, 41)
        Me.txtEnableGreetingPrompt.Name = "txtEnableGreetingPrompt"
        Me.txtEnableGreetingPrompt.Size = New System.Drawing.Size(282, 20)
        Me.txtEnableGreetingPrompt.TabIndex = 11
        '
        'txtgoodByePrompt
        '
        Me.txtgoodByePrompt.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtgoodByePrompt.Location = New System.Drawing.Point(9, 100)
        Me.txtgoodByePrompt.Name = "txtgoodByePrompt"
        Me.txtgoodByePrompt.Size = New System.Drawing.Size(282, 20)
        Me.txtgoodByePrompt.TabIndex = 10
        '
        'chkEnableMissKeyPrompt
        '
        Me.chkEnableMissKeyPrompt.AutoSize = True
        Me.chkEnableMissKeyPrompt.Location = New System.Drawing.Point(9, 137)
        Me.chkEnableMissKeyPrompt.Name = "chkEnableMissKeyPrompt"
        Me.chkEnableMissKeyPrompt.Size = New System.Drawing.Size(150, 17)
        Me.chkEnableMissKeyPrompt.TabIndex = 9
        Me.chkEnableMissKeyPrompt.Text = "Enable Invalid Key Prompt"
        Me.chkEnableMissKeyPrompt.UseVisualStyleBackColor = True
        '
        'chkEnableGreetingPrompt
        '
        Me.chkEnableGreetingPrompt.AutoSize = True
        Me.chkEnableGreetingPrompt.Location = New System.Drawing.Point(9, 18)
        Me.chkEnableGreetingPrompt.Name = "chkEnableGreetingPrompt"
        Me.chkEnableGreetingPrompt.Size = New System.Drawing.Size(138, 17)
        Me.chkEnableGreetingPrompt.TabIndex = 8
        Me.chkEnableGreetingPrompt.Text = "Enable Greeting Prompt"
        Me.chkEnableGreetingPrompt.UseVisualStyleBackColor = True
        '
        'chkGoodByePrompt
        '
        Me.chkGoodByePrompt.AutoSize = True
        Me.chkGoodByePrompt.Location = New System.Drawing.Point(9, 76)
        Me.chkGoodByePrompt.Name = "chkGoodByePrompt"
        Me.chkGoodByePrompt.Size = New System.Drawing.Size(142, 17)
        Me.chkGoodByePrompt.TabIndex = 7
        Me.chkGoodByePrompt.Text = "Enable GoodBye Prompt"
        Me.chkGoodByePrompt.UseVisualStyleBackColor = True
        '
        'Reminders
        '
        Me.Reminders.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Reminders.Controls.Add(Me.GroupBox4)
        Me.Reminders.Location = New System.Drawing.Point(4, 22)
        Me.Reminders.Name = "Reminders"
        Me.Reminders.Size = New System.Drawing.Size(321, 254)
        Me.Reminders.TabIndex = 3
        Me.Reminders.Text = "Reminders"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox11)
        Me.GroupBox4.Controls.Add(Me.GroupBox10)
        Me.GroupBox4.Controls.Add(Me.cbxDefaultType)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.chkMinuteSlider)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.cbxLanguage)
        Me.GroupBox4.Controls.Add(Me.cbxChooseVoice)
        Me.GroupBox4.Controls.Add(Me.chkIncludeDate)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtSample)
        Me.GroupBox4.Controls.Add(Me.cmdTest)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(306, 248)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TrackBarReminderRetry)
        Me.GroupBox11.Controls.Add(Me.lblReminderRetry)
        Me.GroupBox11.Location = New System.Drawing.Point(12, 145)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(280, 40)
        Me.GroupBox11.TabIndex = 25
        Me.GroupBox11.TabStop = False
        '
        'TrackBarReminderRetry
        '
        Me.TrackBarReminderRetry.Location = New System.Drawing.Point(148, 11)
        Me.TrackBarReminderRetry.Maximum = 60
        Me.TrackBarReminderRetry.Minimum = 10
        Me.TrackBarReminderRetry.Name = "TrackBarReminderRetry"
        Me.TrackBarReminderRetry.Size = New System.Drawing.Size(127, 45)
        Me.TrackBarReminderRetry.TabIndex = 1
        Me.TrackBarReminderRetry.Value = 10
        '
        'lblReminderRetry
        '
        Me.lblReminderRetry.AutoSize = True
        Me.lblReminderRetry.Location = New System.Drawing.Point(6, 16)
        Me.lblReminderRetry.Name = "lblReminderRetry"
        Me.lblReminderRetry.Size = New System.Drawing.Size(131, 13)
        Me.lblReminderRetry.TabIndex = 0
        Me.lblReminderRetry.Text = "Reminder Retry in xx mins:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.lblVoiceVolume)
        Me.GroupBox10.Controls.Add(Me.TrackBarVolume)
        Me.GroupBox10.Controls.Add(Me.lblVoiceRate)
        Me.GroupBox10.Controls.Add(Me.TrackBarRate)
        Me.GroupBox10.Location = New System.Drawing.Point(12, 70)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(280, 45)
        Me.GroupBox10.TabIndex = 24
        Me.GroupBox10.TabStop = False
        '
        'lblVoiceVolume
        '
        Me.lblVoiceVolume.AutoSize = True
        Me.lblVoiceVolume.Location = New System.Drawing.Point(2, 16)
        Me.lblVoiceVolume.Name = "lblVoiceVolume"
        Me.lblVoiceVolume.Size = New System.Drawing.Size(45, 13)
        Me.lblVoiceVolume.TabIndex = 7
        Me.lblVoiceVolume.Text = "Volume:"
        '
        'TrackBarVolume
        '
        Me.TrackBarVolume.Location = New System.Drawing.Point(53, 10)
        Me.TrackBarVolume.Maximum = 100
        Me.TrackBarVolume.Name = "TrackBarVolume"
        Me.TrackBarVolume.Size = New System.Drawing.Size(91, 45)
        Me.TrackBarVolume.TabIndex = 6
        '
        'lblVoiceRate
        '
        Me.lblVoiceRate.AutoSize = True
        Me.lblVoiceRate.Location = New System.Drawing.Point(145, 16)
        Me.lblVoiceRate.Name = "lblVoiceRate"
        Me.lblVoiceRate.Size = New System.Drawing.Size(33, 13)
        Me.lblVoiceRate.TabIndex = 5
        Me.lblVoiceRate.Text = "Rate:"
        '
        'TrackBarRate
        '
        Me.TrackBarRate.Location = New System.Drawing.Point(184, 10)
        Me.TrackBarRate.Minimum = -10
        Me.TrackBarRate.Name = "TrackBarRate"
        Me.TrackBarRate.Size = New System.Drawing.Size(96, 45)
        Me.TrackBarRate.TabIndex = 4
        '
        'cbxDefaultType
        '
        Me.cbxDefaultType.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxDefaultType.DataSource = Me.ReminderTypeBindingSource
        Me.cbxDefaultType.DisplayMember = "ReminderType"
        Me.cbxDefaultType.FormattingEnabled = True
        Me.cbxDefaultType.Location = New System.Drawing.Point(160, 214)
        Me.cbxDefaultType.Name = "cbxDefaultType"
        Me.cbxDefaultType.Size = New System.Drawing.Size(127, 21)
        Me.cbxDefaultType.TabIndex = 23
        '
        'ReminderTypeBindingSource
        '
        Me.ReminderTypeBindingSource.DataMember = "ReminderType"
        Me.ReminderTypeBindingSource.DataSource = Me.VoiceReminderDS
        '
        'VoiceReminderDS
        '
        Me.VoiceReminderDS.DataSetName = "VoiceReminderDS"
        Me.VoiceReminderDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Default Reminder Type:"
        '
        'chkMinuteSlider
        '
        Me.chkMinuteSlider.AutoSize = True
        Me.chkMinuteSlider.Location = New System.Drawing.Point(175, 191)
        Me.chkMinuteSlider.Name = "chkMinuteSlider"
        Me.chkMinuteSlider.Size = New System.Drawing.Size(87, 17)
        Me.chkMinuteSlider.TabIndex = 11
        Me.chkMinuteSlider.Text = "Minute Slider"
        Me.chkMinuteSlider.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Language:"
        '
        'cbxLanguage
        '
        Me.cbxLanguage.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxLanguage.FormattingEnabled = True
        Me.cbxLanguage.Location = New System.Drawing.Point(91, 20)
        Me.cbxLanguage.Name = "cbxLanguage"
        Me.cbxLanguage.Size = New System.Drawing.Size(200, 21)
        Me.cbxLanguage.TabIndex = 9
        '
        'cbxChooseVoice
        '
        Me.cbxChooseVoice.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxChooseVoice.FormattingEnabled = True
        Me.cbxChooseVoice.Location = New System.Drawing.Point(90, 47)
        Me.cbxChooseVoice.Name = "cbxChooseVoice"
        Me.cbxChooseVoice.Size = New System.Drawing.Size(201, 21)
        Me.cbxChooseVoice.TabIndex = 0
        '
        'chkIncludeDate
        '
        Me.chkIncludeDate.AutoSize = True
        Me.chkIncludeDate.Location = New System.Drawing.Point(11, 191)
        Me.chkIncludeDate.Name = "chkIncludeDate"
        Me.chkIncludeDate.Size = New System.Drawing.Size(158, 17)
        Me.chkIncludeDate.TabIndex = 8
        Me.chkIncludeDate.Text = "Include Date on Reminders."
        Me.chkIncludeDate.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Choose Voice:"
        '
        'txtSample
        '
        Me.txtSample.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtSample.Location = New System.Drawing.Point(12, 124)
        Me.txtSample.Name = "txtSample"
        Me.txtSample.Size = New System.Drawing.Size(217, 20)
        Me.txtSample.TabIndex = 2
        Me.txtSample.Text = "Your attention please: would you like to listen to my voice?  Thanks."
        '
        'cmdTest
        '
        Me.cmdTest.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdTest.Location = New System.Drawing.Point(235, 122)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(56, 23)
        Me.cmdTest.TabIndex = 3
        Me.cmdTest.Text = "Play"
        Me.cmdTest.UseVisualStyleBackColor = False
        '
        'Backup
        '
        Me.Backup.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Backup.Controls.Add(Me.GroupBox2)
        Me.Backup.Location = New System.Drawing.Point(4, 22)
        Me.Backup.Name = "Backup"
        Me.Backup.Padding = New System.Windows.Forms.Padding(3)
        Me.Backup.Size = New System.Drawing.Size(321, 254)
        Me.Backup.TabIndex = 4
        Me.Backup.Text = "Backup"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdRestore)
        Me.GroupBox2.Controls.Add(Me.cmdCompact)
        Me.GroupBox2.Controls.Add(Me.cmdBackup)
        Me.GroupBox2.Controls.Add(Me.cmdBrowse)
        Me.GroupBox2.Controls.Add(Me.txtBackupDirectory)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cbxBackupInterval)
        Me.GroupBox2.Controls.Add(Me.chkautomaticDataCompact)
        Me.GroupBox2.Controls.Add(Me.lblBackupInterval)
        Me.GroupBox2.Controls.Add(Me.chkautomaticDataBackup)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(308, 233)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'cmdRestore
        '
        Me.cmdRestore.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdRestore.Location = New System.Drawing.Point(218, 97)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(75, 23)
        Me.cmdRestore.TabIndex = 16
        Me.cmdRestore.Text = "&Restore"
        Me.cmdRestore.UseVisualStyleBackColor = False
        '
        'cmdCompact
        '
        Me.cmdCompact.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdCompact.Location = New System.Drawing.Point(218, 13)
        Me.cmdCompact.Name = "cmdCompact"
        Me.cmdCompact.Size = New System.Drawing.Size(75, 23)
        Me.cmdCompact.TabIndex = 15
        Me.cmdCompact.Text = "&Flush"
        Me.cmdCompact.UseVisualStyleBackColor = False
        '
        'cmdBackup
        '
        Me.cmdBackup.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdBackup.Location = New System.Drawing.Point(218, 37)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(75, 23)
        Me.cmdBackup.TabIndex = 14
        Me.cmdBackup.Text = "Bac&kup"
        Me.cmdBackup.UseVisualStyleBackColor = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdBrowse.Location = New System.Drawing.Point(134, 97)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(69, 23)
        Me.cmdBrowse.TabIndex = 11
        Me.cmdBrowse.Text = "&Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'txtBackupDirectory
        '
        Me.txtBackupDirectory.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtBackupDirectory.Location = New System.Drawing.Point(10, 126)
        Me.txtBackupDirectory.Multiline = True
        Me.txtBackupDirectory.Name = "txtBackupDirectory"
        Me.txtBackupDirectory.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBackupDirectory.Size = New System.Drawing.Size(283, 92)
        Me.txtBackupDirectory.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Data Backup-Directory:"
        '
        'cbxBackupInterval
        '
        Me.cbxBackupInterval.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxBackupInterval.FormattingEnabled = True
        Me.cbxBackupInterval.Location = New System.Drawing.Point(131, 66)
        Me.cbxBackupInterval.Name = "cbxBackupInterval"
        Me.cbxBackupInterval.Size = New System.Drawing.Size(162, 21)
        Me.cbxBackupInterval.TabIndex = 8
        '
        'chkautomaticDataCompact
        '
        Me.chkautomaticDataCompact.AutoSize = True
        Me.chkautomaticDataCompact.Location = New System.Drawing.Point(13, 17)
        Me.chkautomaticDataCompact.Name = "chkautomaticDataCompact"
        Me.chkautomaticDataCompact.Size = New System.Drawing.Size(182, 17)
        Me.chkautomaticDataCompact.TabIndex = 13
        Me.chkautomaticDataCompact.Text = "Enable Automatic Data Clean Up"
        Me.chkautomaticDataCompact.UseVisualStyleBackColor = True
        '
        'lblBackupInterval
        '
        Me.lblBackupInterval.AutoSize = True
        Me.lblBackupInterval.Location = New System.Drawing.Point(10, 69)
        Me.lblBackupInterval.Name = "lblBackupInterval"
        Me.lblBackupInterval.Size = New System.Drawing.Size(111, 13)
        Me.lblBackupInterval.TabIndex = 7
        Me.lblBackupInterval.Text = "Data Backup Interval:"
        '
        'chkautomaticDataBackup
        '
        Me.chkautomaticDataBackup.AutoSize = True
        Me.chkautomaticDataBackup.Location = New System.Drawing.Point(13, 40)
        Me.chkautomaticDataBackup.Name = "chkautomaticDataBackup"
        Me.chkautomaticDataBackup.Size = New System.Drawing.Size(175, 17)
        Me.chkautomaticDataBackup.TabIndex = 6
        Me.chkautomaticDataBackup.Text = "Enable Automatic Data Backup"
        Me.chkautomaticDataBackup.UseVisualStyleBackColor = True
        '
        'TabUpdate
        '
        Me.TabUpdate.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TabUpdate.Controls.Add(Me.GroupBox12)
        Me.TabUpdate.Location = New System.Drawing.Point(4, 22)
        Me.TabUpdate.Name = "TabUpdate"
        Me.TabUpdate.Size = New System.Drawing.Size(321, 254)
        Me.TabUpdate.TabIndex = 5
        Me.TabUpdate.Text = "Update"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Controls.Add(Me.cmdCheckup)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(305, 239)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label7)
        Me.GroupBox14.Location = New System.Drawing.Point(11, 121)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(280, 83)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(274, 64)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Click Check for Update to check for a higher version of Direct Reminder.  For oth" & _
            "er products and information, visit our website at http://www.updates.example"
        '
        'cmdCheckup
        '
        Me.cmdCheckup.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdCheckup.Location = New System.Drawing.Point(185, 210)
        Me.cmdCheckup.Name = "cmdCheckup"
        Me.cmdCheckup.Size = New System.Drawing.Size(106, 23)
        Me.cmdCheckup.TabIndex = 0
        Me.cmdCheckup.Text = "Check for Update"
        Me.cmdCheckup.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cbxUpdateInterval)
        Me.GroupBox13.Controls.Add(Me.Label4)
        Me.GroupBox13.Controls.Add(Me.optAutomaticUpdate)
        Me.GroupBox13.Controls.Add(Me.optManualUpdate)
        Me.GroupBox13.Location = New System.Drawing.Point(11, 19)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(280, 96)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Tag = ""
        Me.GroupBox13.Text = "Update Method"
        '
        'cbxUpdateInterval
        '
        Me.cbxUpdateInterval.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxUpdateInterval.FormattingEnabled = True
        Me.cbxUpdateInterval.Location = New System.Drawing.Point(149, 61)
        Me.cbxUpdateInterval.Name = "cbxUpdateInterval"
        Me.cbxUpdateInterval.Size = New System.Drawing.Size(125, 21)
        Me.cbxUpdateInterval.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Update check Interval:"
        '
        'optAutomaticUpdate
        '
        Me.optAutomaticUpdate.AutoSize = True
        Me.optAutomaticUpdate.Location = New System.Drawing.Point(150, 19)
        Me.optAutomaticUpdate.Name = "optAutomaticUpdate"
        Me.optAutomaticUpdate.Size = New System.Drawing.Size(121, 17)
        Me.optAutomaticUpdate.TabIndex = 1
        Me.optAutomaticUpdate.TabStop = True
        Me.optAutomaticUpdate.Text = "Check Automatically"
        Me.optAutomaticUpdate.UseVisualStyleBackColor = True
        '
        'optManualUpdate
        '
        Me.optManualUpdate.AutoSize = True
        Me.optManualUpdate.Location = New System.Drawing.Point(18, 19)
        Me.optManualUpdate.Name = "optManualUpdate"
        Me.optManualUpdate.Size = New System.Drawing.Size(101, 17)
        Me.optManualUpdate.TabIndex = 0
        Me.optManualUpdate.TabStop = True
        Me.optManualUpdate.Text = "Check Manually"
        Me.optManualUpdate.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdApply.Location = New System.Drawing.Point(228, 289)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 16
        Me.cmdApply.Text = "&Apply"
        Me.cmdApply.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdCancel.Location = New System.Drawing.Point(128, 289)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdOK.Location = New System.Drawing.Point(23, 289)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 14
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'ReminderTypeTableAdapter
        '
        Me.ReminderTypeTableAdapter.ClearBeforeFill = True
        '
        'tmrUpdate
        '
        Me.tmrUpdate.Interval = 250
        '
        'tmrTerminate
        '
        Me.tmrTerminate.Interval = 500
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(329, 325)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.OptionsTab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings Panel"
        Me.OptionsTab.ResumeLayout(False)
        Me.General.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.TrackBarScheduledDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Connection.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.TrackBarMaxMinperCall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.TrackBarMinbCalls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.TrackBarPromptSecs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarCellPhoneMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.prompts.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Reminders.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.TrackBarReminderRetry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.TrackBarVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReminderTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoiceReminderDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Backup.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabUpdate.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OptionsTab As System.Windows.Forms.TabControl
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents Connection As System.Windows.Forms.TabPage
    Friend WithEvents prompts As System.Windows.Forms.TabPage
    Friend WithEvents Reminders As System.Windows.Forms.TabPage
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbxChooseVoice As System.Windows.Forms.ComboBox
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents txtSample As System.Windows.Forms.TextBox
    Friend WithEvents lblVoiceRate As System.Windows.Forms.Label
    Friend WithEvents TrackBarRate As System.Windows.Forms.TrackBar
    Friend WithEvents lblVoiceVolume As System.Windows.Forms.Label
    Friend WithEvents TrackBarVolume As System.Windows.Forms.TrackBar
    Friend WithEvents Backup As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartWithWindows As System.Windows.Forms.CheckBox
    Friend WithEvents chkCloseToTaskBar As System.Windows.Forms.CheckBox
    Friend WithEvents chkenableVoicePrompts As System.Windows.Forms.CheckBox
    Friend WithEvents chkautomaticDataCompact As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkenableTimeReminder As System.Windows.Forms.CheckBox
    Friend WithEvents chkenablePhoneReminders As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtBackupDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbxBackupInterval As System.Windows.Forms.ComboBox
    Friend WithEvents lblBackupInterval As System.Windows.Forms.Label
    Friend WithEvents chkautomaticDataBackup As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTimeInterval As System.Windows.Forms.ComboBox
    Friend WithEvents chkIncludeDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optReviewReminder As System.Windows.Forms.RadioButton
    Friend WithEvents optAddReminder As System.Windows.Forms.RadioButton
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents cmdCompact As System.Windows.Forms.Button
    Friend WithEvents cmdRestore As System.Windows.Forms.Button
    Friend WithEvents VoiceReminderDS As DirectReminder.ProgramDS
    Friend WithEvents ReminderTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ReminderTypeTableAdapter As DirectReminder.ProgramDSTableAdapters.ReminderTypeTableAdapter
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBarScheduledDays As System.Windows.Forms.TrackBar
    Friend WithEvents lblScheduleDays As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIncludeMsgOriginator As System.Windows.Forms.CheckBox
    Friend WithEvents txtMissKeyPrompt As System.Windows.Forms.TextBox
    Friend WithEvents txtEnableGreetingPrompt As System.Windows.Forms.TextBox
    Friend WithEvents txtgoodByePrompt As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableMissKeyPrompt As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableGreetingPrompt As System.Windows.Forms.CheckBox
    Friend WithEvents chkGoodByePrompt As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxDevices As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPromptSecs As System.Windows.Forms.Label
    Friend WithEvents TrackBarPromptSecs As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarCellPhoneMinutes As System.Windows.Forms.TrackBar
    Friend WithEvents lblCallMinutes As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMinuteSlider As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMbetweenCalls As System.Windows.Forms.Label
    Friend WithEvents TrackBarMinbCalls As System.Windows.Forms.TrackBar
    Friend WithEvents cbxDefaultType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents optListMode As System.Windows.Forms.RadioButton
    Friend WithEvents optCalendarMode As System.Windows.Forms.RadioButton
    Friend WithEvents TrackBarMaxMinperCall As System.Windows.Forms.TrackBar
    Friend WithEvents lblMaxMinperCall As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBarReminderRetry As System.Windows.Forms.TrackBar
    Friend WithEvents lblReminderRetry As System.Windows.Forms.Label
    Friend WithEvents TabUpdate As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxUpdateInterval As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optAutomaticUpdate As System.Windows.Forms.RadioButton
    Friend WithEvents optManualUpdate As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdCheckup As System.Windows.Forms.Button
    Friend WithEvents tmrUpdate As System.Windows.Forms.Timer
    Friend WithEvents tmrTerminate As System.Windows.Forms.Timer
End Class
