Imports System.Windows.Forms
Imports System.Security
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Runtime.InteropServices.Marshal
Imports System.Media.SoundPlayer
Imports AxTAPIEXLib
Imports Microsoft.Office.Interop
Imports System.Net.Mail


Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form

#Region " Designer "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ColumnHeader3 As System.Windows.Forms.ColumnHeader
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirectReminder))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.DateBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.VRNotify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AboutVoiceReminderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistrationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataRestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataCompactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultOptionsToolStripNotifyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoiceReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.listMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActivateReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeactivateReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlayReminderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayOnPhoneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwitchModesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DBReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBCompactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBRestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewReminderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditReminderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeactivateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemindersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlayOnPhoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HangUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReviewRemindersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutVoiceReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseDirectReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VRTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainContainer = New System.Windows.Forms.SplitContainer()
        Me.SubContainer = New System.Windows.Forms.SplitContainer()
        Me.TypeList = New System.Windows.Forms.ListView()
        Me.VRType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TypeListMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarView = New DirectReminder.calendarView()
        Me.ReminderList = New System.Windows.Forms.ListView()
        Me.ListItems = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListTries = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListTryInterval = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListOnCell = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListVoiceSMS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListCellNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListDateCreated = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListTimeCreated = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListisActive = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListReference = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.reminderBox = New System.Windows.Forms.GroupBox()
        Me.txtReminder = New System.Windows.Forms.TextBox()
        Me.VRToolStrip = New System.Windows.Forms.ToolStrip()
        Me.PlayReminder = New System.Windows.Forms.ToolStripButton()
        Me.StopReminder = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CallReminder = New System.Windows.Forms.ToolStripButton()
        Me.hangUp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewReminder = New System.Windows.Forms.ToolStripButton()
        Me.Options = New System.Windows.Forms.ToolStripButton()
        Me.DefaultOptions = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataBackup = New System.Windows.Forms.ToolStripButton()
        Me.Compact = New System.Windows.Forms.ToolStripButton()
        Me.Restore = New System.Windows.Forms.ToolStripButton()
        Me.displayCalendar = New System.Windows.Forms.ToolStripButton()
        Me.lblSelectedDate = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSelectedType = New System.Windows.Forms.ToolStripLabel()
        Me.TimerAutomatedAnsweringDevice = New System.Windows.Forms.Timer(Me.components)
        Me.PromptTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Operations = New System.Windows.Forms.Timer(Me.components)
        Me.ComboDevice = New System.Windows.Forms.ComboBox()
        Me.cbxReminderID = New System.Windows.Forms.ComboBox()
        Me.ReminderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReminderDS = New DirectReminder.ProgramDS()
        Me.ReminderTableAdapter = New DirectReminder.ProgramDSTableAdapters.ReminderTableAdapter()
        Me.cbxReminderType = New System.Windows.Forms.ComboBox()
        Me.ReminderTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReminderTypeTableAdapter = New DirectReminder.ProgramDSTableAdapters.ReminderTypeTableAdapter()
        Me.AnounceReminder = New System.Windows.Forms.Timer(Me.components)
        Me.MsgNotify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.endCall = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDuration = New System.Windows.Forms.Timer(Me.components)
        Me.tmrBackup = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.tmrRunRForm = New System.Windows.Forms.Timer(Me.components)
        Me.tmrActivate = New System.Windows.Forms.Timer(Me.components)
        Me.cbxTipoDeMensaje = New System.Windows.Forms.ComboBox()
        Me.TipoDeMensajeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TipoDeMensajeTableAdapter = New DirectReminder.ProgramDSTableAdapters.TipoDeMensajeTableAdapter()
        Me.reminderTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.mTAPIEx = New AxTAPIEXLib.AxTAPIExCtl()
        ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.StatusStrip.SuspendLayout()
        Me.NotifyMenu.SuspendLayout()
        Me.listMenu.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.MainContainer.Panel1.SuspendLayout()
        Me.MainContainer.Panel2.SuspendLayout()
        Me.MainContainer.SuspendLayout()
        Me.SubContainer.Panel1.SuspendLayout()
        Me.SubContainer.Panel2.SuspendLayout()
        Me.SubContainer.SuspendLayout()
        Me.TypeListMenu.SuspendLayout()
        Me.reminderBox.SuspendLayout()
        Me.VRToolStrip.SuspendLayout()
        CType(Me.ReminderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReminderDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReminderTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoDeMensajeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mTAPIEx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ColumnHeader3
        '
        ColumnHeader3.Name = "ListForWhom"
        ColumnHeader3.Text = "ListForWhom"
        ColumnHeader3.Width = 70
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusBar, Me.ProgressBar, Me.DateBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 699)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip.Size = New System.Drawing.Size(882, 22)
        Me.StatusStrip.TabIndex = 0
        '
        'StatusBar
        '
        Me.StatusBar.AccessibleRole = System.Windows.Forms.AccessibleRole.StatusBar
        Me.StatusBar.AutoSize = False
        Me.StatusBar.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(730, 17)
        Me.StatusBar.Text = "Welcome to Direct Reminder!!!"
        Me.StatusBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar
        '
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(0, 16)
        Me.ProgressBar.Visible = False
        '
        'DateBar
        '
        Me.DateBar.AccessibleRole = System.Windows.Forms.AccessibleRole.Clock
        Me.DateBar.AutoSize = False
        Me.DateBar.Name = "DateBar"
        Me.DateBar.RightToLeftAutoMirrorImage = True
        Me.DateBar.Size = New System.Drawing.Size(112, 17)
        Me.DateBar.Text = "Date"
        Me.DateBar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VRNotify
        '
        Me.VRNotify.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.VRNotify.ContextMenuStrip = Me.NotifyMenu
        Me.VRNotify.Icon = CType(resources.GetObject("VRNotify.Icon"), System.Drawing.Icon)
        Me.VRNotify.Text = "Direct Reminder"
        '
        'NotifyMenu
        '
        Me.NotifyMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutVoiceReminderToolStripMenuItem1, Me.ContentToolStripMenuItem1, Me.ToolStripMenuItem10, Me.RegistrationToolStripMenuItem1, Me.UpdateToolStripMenuItem1, Me.PurchaseToolStripMenuItem, Me.ToolStripMenuItem2, Me.DataRestoreToolStripMenuItem, Me.DataBackupToolStripMenuItem, Me.DataCompactToolStripMenuItem, Me.DefaultOptionsToolStripNotifyMenuItem, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem1, Me.OptionsToolStripMenuItem1, Me.AddNewReminderToolStripMenuItem, Me.VoiceReminderToolStripMenuItem})
        Me.NotifyMenu.Name = "NotifyMenu"
        Me.NotifyMenu.Size = New System.Drawing.Size(194, 308)
        '
        'AboutVoiceReminderToolStripMenuItem1
        '
        Me.AboutVoiceReminderToolStripMenuItem1.Image = CType(resources.GetObject("AboutVoiceReminderToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AboutVoiceReminderToolStripMenuItem1.Name = "AboutVoiceReminderToolStripMenuItem1"
        Me.AboutVoiceReminderToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.AboutVoiceReminderToolStripMenuItem1.Text = "About Direct Reminder"
        '
        'ContentToolStripMenuItem1
        '
        Me.ContentToolStripMenuItem1.Image = CType(resources.GetObject("ContentToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ContentToolStripMenuItem1.Name = "ContentToolStripMenuItem1"
        Me.ContentToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.ContentToolStripMenuItem1.Text = "Direct Reminder Help"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(190, 6)
        '
        'RegistrationToolStripMenuItem1
        '
        Me.RegistrationToolStripMenuItem1.Image = CType(resources.GetObject("RegistrationToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.RegistrationToolStripMenuItem1.Name = "RegistrationToolStripMenuItem1"
        Me.RegistrationToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.RegistrationToolStripMenuItem1.Text = "Registration"
        '
        'UpdateToolStripMenuItem1
        '
        Me.UpdateToolStripMenuItem1.Image = CType(resources.GetObject("UpdateToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.UpdateToolStripMenuItem1.Name = "UpdateToolStripMenuItem1"
        Me.UpdateToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.UpdateToolStripMenuItem1.Text = "Update"
        '
        'PurchaseToolStripMenuItem
        '
        Me.PurchaseToolStripMenuItem.Image = CType(resources.GetObject("PurchaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PurchaseToolStripMenuItem.Name = "PurchaseToolStripMenuItem"
        Me.PurchaseToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.PurchaseToolStripMenuItem.Text = "Purchase"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(190, 6)
        '
        'DataRestoreToolStripMenuItem
        '
        Me.DataRestoreToolStripMenuItem.Image = CType(resources.GetObject("DataRestoreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DataRestoreToolStripMenuItem.Name = "DataRestoreToolStripMenuItem"
        Me.DataRestoreToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DataRestoreToolStripMenuItem.Text = "Data Restore"
        '
        'DataBackupToolStripMenuItem
        '
        Me.DataBackupToolStripMenuItem.Image = CType(resources.GetObject("DataBackupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DataBackupToolStripMenuItem.Name = "DataBackupToolStripMenuItem"
        Me.DataBackupToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DataBackupToolStripMenuItem.Text = "Data Backup"
        '
        'DataCompactToolStripMenuItem
        '
        Me.DataCompactToolStripMenuItem.Image = CType(resources.GetObject("DataCompactToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DataCompactToolStripMenuItem.Name = "DataCompactToolStripMenuItem"
        Me.DataCompactToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DataCompactToolStripMenuItem.Text = "Data Cleanup"
        '
        'DefaultOptionsToolStripNotifyMenuItem
        '
        Me.DefaultOptionsToolStripNotifyMenuItem.Image = CType(resources.GetObject("DefaultOptionsToolStripNotifyMenuItem.Image"), System.Drawing.Image)
        Me.DefaultOptionsToolStripNotifyMenuItem.Name = "DefaultOptionsToolStripNotifyMenuItem"
        Me.DefaultOptionsToolStripNotifyMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DefaultOptionsToolStripNotifyMenuItem.Text = "Default Options"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 6)
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.Image = CType(resources.GetObject("OptionsToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.OptionsToolStripMenuItem1.Text = "Options"
        '
        'AddNewReminderToolStripMenuItem
        '
        Me.AddNewReminderToolStripMenuItem.Image = My.Resources.Resources.Calendar
        Me.AddNewReminderToolStripMenuItem.Name = "AddNewReminderToolStripMenuItem"
        Me.AddNewReminderToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AddNewReminderToolStripMenuItem.Text = "Add New Reminder"
        '
        'VoiceReminderToolStripMenuItem
        '
        Me.VoiceReminderToolStripMenuItem.Image = My.Resources.Resources.CalendarImage
        Me.VoiceReminderToolStripMenuItem.Name = "VoiceReminderToolStripMenuItem"
        Me.VoiceReminderToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.VoiceReminderToolStripMenuItem.Text = "Direct Reminder"
        '
        'listMenu
        '
        Me.listMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddReminderToolStripMenuItem, Me.EditReminderToolStripMenuItem, Me.UpdateTimeToolStripMenuItem, Me.ToolStripMenuItem8, Me.ActivateReminderToolStripMenuItem, Me.DeactivateReminderToolStripMenuItem, Me.DeleteReminderToolStripMenuItem, Me.ToolStripMenuItem9, Me.PlayReminderToolStripMenuItem1, Me.PlayOnPhoneToolStripMenuItem1})
        Me.listMenu.Name = "ContextMenuStrip2"
        Me.listMenu.Size = New System.Drawing.Size(186, 192)
        '
        'AddReminderToolStripMenuItem
        '
        Me.AddReminderToolStripMenuItem.Image = CType(resources.GetObject("AddReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddReminderToolStripMenuItem.Name = "AddReminderToolStripMenuItem"
        Me.AddReminderToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.AddReminderToolStripMenuItem.Text = "Add New Reminder"
        '
        'EditReminderToolStripMenuItem
        '
        Me.EditReminderToolStripMenuItem.Enabled = False
        Me.EditReminderToolStripMenuItem.Image = CType(resources.GetObject("EditReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditReminderToolStripMenuItem.Name = "EditReminderToolStripMenuItem"
        Me.EditReminderToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.EditReminderToolStripMenuItem.Text = "Edit Reminder"
        '
        'UpdateTimeToolStripMenuItem
        '
        Me.UpdateTimeToolStripMenuItem.Image = CType(resources.GetObject("UpdateTimeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdateTimeToolStripMenuItem.Name = "UpdateTimeToolStripMenuItem"
        Me.UpdateTimeToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.UpdateTimeToolStripMenuItem.Text = "Update Time"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(182, 6)
        '
        'ActivateReminderToolStripMenuItem
        '
        Me.ActivateReminderToolStripMenuItem.Enabled = False
        Me.ActivateReminderToolStripMenuItem.Image = CType(resources.GetObject("ActivateReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ActivateReminderToolStripMenuItem.Name = "ActivateReminderToolStripMenuItem"
        Me.ActivateReminderToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ActivateReminderToolStripMenuItem.Text = "Activate Reminder"
        '
        'DeactivateReminderToolStripMenuItem
        '
        Me.DeactivateReminderToolStripMenuItem.Enabled = False
        Me.DeactivateReminderToolStripMenuItem.Image = CType(resources.GetObject("DeactivateReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeactivateReminderToolStripMenuItem.Name = "DeactivateReminderToolStripMenuItem"
        Me.DeactivateReminderToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DeactivateReminderToolStripMenuItem.Text = "Deactivate Reminder"
        '
        'DeleteReminderToolStripMenuItem
        '
        Me.DeleteReminderToolStripMenuItem.Enabled = False
        Me.DeleteReminderToolStripMenuItem.Image = CType(resources.GetObject("DeleteReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteReminderToolStripMenuItem.Name = "DeleteReminderToolStripMenuItem"
        Me.DeleteReminderToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DeleteReminderToolStripMenuItem.Text = "Delete Reminder"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(182, 6)
        '
        'PlayReminderToolStripMenuItem1
        '
        Me.PlayReminderToolStripMenuItem1.Enabled = False
        Me.PlayReminderToolStripMenuItem1.Image = CType(resources.GetObject("PlayReminderToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PlayReminderToolStripMenuItem1.Name = "PlayReminderToolStripMenuItem1"
        Me.PlayReminderToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.PlayReminderToolStripMenuItem1.Text = "Play Reminder"
        '
        'PlayOnPhoneToolStripMenuItem1
        '
        Me.PlayOnPhoneToolStripMenuItem1.Enabled = False
        Me.PlayOnPhoneToolStripMenuItem1.Image = CType(resources.GetObject("PlayOnPhoneToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PlayOnPhoneToolStripMenuItem1.Name = "PlayOnPhoneToolStripMenuItem1"
        Me.PlayOnPhoneToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.PlayOnPhoneToolStripMenuItem1.Text = "Play on Phone"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.EditToolStripMenuItem, Me.RemindersToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(882, 24)
        Me.MenuStrip.TabIndex = 4
        Me.MenuStrip.Text = "MenuStrip"
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SwitchModesToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.DefaultOptionsToolStripMenuItem, Me.ToolStripMenuItem4, Me.DBReloadToolStripMenuItem, Me.DBBackupToolStripMenuItem, Me.DBCompactToolStripMenuItem, Me.DBRestoreToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem1})
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        Me.ProgramToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ProgramToolStripMenuItem.Text = "&Program"
        '
        'SwitchModesToolStripMenuItem
        '
        Me.SwitchModesToolStripMenuItem.Image = My.Resources.Resources.CalendarImage
        Me.SwitchModesToolStripMenuItem.Name = "SwitchModesToolStripMenuItem"
        Me.SwitchModesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SwitchModesToolStripMenuItem.Text = "Switch Modes"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = CType(resources.GetObject("OptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'DefaultOptionsToolStripMenuItem
        '
        Me.DefaultOptionsToolStripMenuItem.Image = CType(resources.GetObject("DefaultOptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DefaultOptionsToolStripMenuItem.Name = "DefaultOptionsToolStripMenuItem"
        Me.DefaultOptionsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DefaultOptionsToolStripMenuItem.Text = "Default Options"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(157, 6)
        '
        'DBReloadToolStripMenuItem
        '
        Me.DBReloadToolStripMenuItem.Image = CType(resources.GetObject("DBReloadToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DBReloadToolStripMenuItem.Name = "DBReloadToolStripMenuItem"
        Me.DBReloadToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DBReloadToolStripMenuItem.Text = "DB Reload"
        '
        'DBBackupToolStripMenuItem
        '
        Me.DBBackupToolStripMenuItem.Image = CType(resources.GetObject("DBBackupToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DBBackupToolStripMenuItem.Name = "DBBackupToolStripMenuItem"
        Me.DBBackupToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DBBackupToolStripMenuItem.Text = "DB Backup"
        '
        'DBCompactToolStripMenuItem
        '
        Me.DBCompactToolStripMenuItem.Image = CType(resources.GetObject("DBCompactToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DBCompactToolStripMenuItem.Name = "DBCompactToolStripMenuItem"
        Me.DBCompactToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DBCompactToolStripMenuItem.Text = "DB Cleanup"
        '
        'DBRestoreToolStripMenuItem
        '
        Me.DBRestoreToolStripMenuItem.Image = CType(resources.GetObject("DBRestoreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DBRestoreToolStripMenuItem.Name = "DBRestoreToolStripMenuItem"
        Me.DBRestoreToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DBRestoreToolStripMenuItem.Text = "DB Restore"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(157, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Image = CType(resources.GetObject("ExitToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.ExitToolStripMenuItem1.Text = "&Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewReminderToolStripMenuItem1, Me.EditReminderToolStripMenuItem1, Me.DeleteToolStripMenuItem, Me.ActivateToolStripMenuItem, Me.DeactivateToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'AddNewReminderToolStripMenuItem1
        '
        Me.AddNewReminderToolStripMenuItem1.Image = CType(resources.GetObject("AddNewReminderToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AddNewReminderToolStripMenuItem1.Name = "AddNewReminderToolStripMenuItem1"
        Me.AddNewReminderToolStripMenuItem1.Size = New System.Drawing.Size(176, 22)
        Me.AddNewReminderToolStripMenuItem1.Text = "Add New Reminder"
        '
        'EditReminderToolStripMenuItem1
        '
        Me.EditReminderToolStripMenuItem1.Enabled = False
        Me.EditReminderToolStripMenuItem1.Image = CType(resources.GetObject("EditReminderToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.EditReminderToolStripMenuItem1.Name = "EditReminderToolStripMenuItem1"
        Me.EditReminderToolStripMenuItem1.Size = New System.Drawing.Size(176, 22)
        Me.EditReminderToolStripMenuItem1.Text = "Edit Reminder"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Enabled = False
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ActivateToolStripMenuItem
        '
        Me.ActivateToolStripMenuItem.Enabled = False
        Me.ActivateToolStripMenuItem.Image = CType(resources.GetObject("ActivateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ActivateToolStripMenuItem.Name = "ActivateToolStripMenuItem"
        Me.ActivateToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ActivateToolStripMenuItem.Text = "Activate"
        '
        'DeactivateToolStripMenuItem
        '
        Me.DeactivateToolStripMenuItem.Enabled = False
        Me.DeactivateToolStripMenuItem.Image = CType(resources.GetObject("DeactivateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeactivateToolStripMenuItem.Name = "DeactivateToolStripMenuItem"
        Me.DeactivateToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DeactivateToolStripMenuItem.Text = "Deactivate"
        '
        'RemindersToolStripMenuItem1
        '
        Me.RemindersToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayReminderToolStripMenuItem, Me.StopReminderToolStripMenuItem, Me.ToolStripMenuItem5, Me.PlayOnPhoneToolStripMenuItem, Me.HangUpToolStripMenuItem, Me.ToolStripMenuItem6, Me.ReviewRemindersToolStripMenuItem})
        Me.RemindersToolStripMenuItem1.Name = "RemindersToolStripMenuItem1"
        Me.RemindersToolStripMenuItem1.Size = New System.Drawing.Size(69, 20)
        Me.RemindersToolStripMenuItem1.Text = "&Reminders"
        '
        'PlayReminderToolStripMenuItem
        '
        Me.PlayReminderToolStripMenuItem.Enabled = False
        Me.PlayReminderToolStripMenuItem.Image = CType(resources.GetObject("PlayReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlayReminderToolStripMenuItem.Name = "PlayReminderToolStripMenuItem"
        Me.PlayReminderToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PlayReminderToolStripMenuItem.Text = "Play Reminder"
        '
        'StopReminderToolStripMenuItem
        '
        Me.StopReminderToolStripMenuItem.Image = CType(resources.GetObject("StopReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StopReminderToolStripMenuItem.Name = "StopReminderToolStripMenuItem"
        Me.StopReminderToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.StopReminderToolStripMenuItem.Text = "Stop Reminder"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(170, 6)
        '
        'PlayOnPhoneToolStripMenuItem
        '
        Me.PlayOnPhoneToolStripMenuItem.Enabled = False
        Me.PlayOnPhoneToolStripMenuItem.Image = CType(resources.GetObject("PlayOnPhoneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlayOnPhoneToolStripMenuItem.Name = "PlayOnPhoneToolStripMenuItem"
        Me.PlayOnPhoneToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PlayOnPhoneToolStripMenuItem.Text = "Play on Phone"
        '
        'HangUpToolStripMenuItem
        '
        Me.HangUpToolStripMenuItem.Image = CType(resources.GetObject("HangUpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HangUpToolStripMenuItem.Name = "HangUpToolStripMenuItem"
        Me.HangUpToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.HangUpToolStripMenuItem.Text = "HangUp"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(170, 6)
        '
        'ReviewRemindersToolStripMenuItem
        '
        Me.ReviewRemindersToolStripMenuItem.Image = My.Resources.Resources.Calendar
        Me.ReviewRemindersToolStripMenuItem.Name = "ReviewRemindersToolStripMenuItem"
        Me.ReviewRemindersToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ReviewRemindersToolStripMenuItem.Text = "Review Reminders"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentToolStripMenuItem, Me.ToolStripMenuItem7, Me.RegistrationToolStripMenuItem, Me.AboutVoiceReminderToolStripMenuItem, Me.PurchaseDirectReminderToolStripMenuItem, Me.UpdateToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentToolStripMenuItem
        '
        Me.ContentToolStripMenuItem.Image = CType(resources.GetObject("ContentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContentToolStripMenuItem.Name = "ContentToolStripMenuItem"
        Me.ContentToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ContentToolStripMenuItem.Text = "DirectReminder Help"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(205, 6)
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.Image = CType(resources.GetObject("RegistrationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        Me.RegistrationToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.RegistrationToolStripMenuItem.Text = "Registration"
        '
        'AboutVoiceReminderToolStripMenuItem
        '
        Me.AboutVoiceReminderToolStripMenuItem.Image = CType(resources.GetObject("AboutVoiceReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutVoiceReminderToolStripMenuItem.Name = "AboutVoiceReminderToolStripMenuItem"
        Me.AboutVoiceReminderToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AboutVoiceReminderToolStripMenuItem.Text = "About Direct Reminder"
        '
        'PurchaseDirectReminderToolStripMenuItem
        '
        Me.PurchaseDirectReminderToolStripMenuItem.Image = CType(resources.GetObject("PurchaseDirectReminderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PurchaseDirectReminderToolStripMenuItem.Name = "PurchaseDirectReminderToolStripMenuItem"
        Me.PurchaseDirectReminderToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.PurchaseDirectReminderToolStripMenuItem.Text = "Purchase Direct Reminder"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Image = CType(resources.GetObject("UpdateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.UpdateToolStripMenuItem.Text = "Update"
        '
        'MainContainer
        '
        Me.MainContainer.Location = New System.Drawing.Point(0, 52)
        Me.MainContainer.Name = "MainContainer"
        Me.MainContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainContainer.Panel1
        '
        Me.MainContainer.Panel1.Controls.Add(Me.SubContainer)
        '
        'MainContainer.Panel2
        '
        Me.MainContainer.Panel2.Controls.Add(Me.reminderBox)
        Me.MainContainer.Size = New System.Drawing.Size(880, 458)
        Me.MainContainer.SplitterDistance = 392
        Me.MainContainer.TabIndex = 5
        '
        'SubContainer
        '
        Me.SubContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubContainer.Location = New System.Drawing.Point(0, 0)
        Me.SubContainer.Name = "SubContainer"
        '
        'SubContainer.Panel1
        '
        Me.SubContainer.Panel1.Controls.Add(Me.TypeList)
        '
        'SubContainer.Panel2
        '
        Me.SubContainer.Panel2.Controls.Add(Me.CalendarView)
        Me.SubContainer.Panel2.Controls.Add(Me.ReminderList)
        Me.SubContainer.Size = New System.Drawing.Size(880, 392)
        Me.SubContainer.SplitterDistance = 88
        Me.SubContainer.TabIndex = 7
        '
        'TypeList
        '
        Me.TypeList.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TypeList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.VRType})
        Me.TypeList.ContextMenuStrip = Me.TypeListMenu
        Me.TypeList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TypeList.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TypeList.LabelEdit = True
        Me.TypeList.Location = New System.Drawing.Point(0, 0)
        Me.TypeList.MultiSelect = False
        Me.TypeList.Name = "TypeList"
        Me.TypeList.Size = New System.Drawing.Size(88, 392)
        Me.TypeList.TabIndex = 0
        Me.TypeList.UseCompatibleStateImageBehavior = False
        Me.TypeList.View = System.Windows.Forms.View.Details
        '
        'VRType
        '
        Me.VRType.Name = "VRType"
        Me.VRType.Text = "Reminder Type"
        Me.VRType.Width = 84
        '
        'TypeListMenu
        '
        Me.TypeListMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem1, Me.AddTypeToolStripMenuItem})
        Me.TypeListMenu.Name = "TypeListMenu"
        Me.TypeListMenu.Size = New System.Drawing.Size(132, 48)
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Enabled = False
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.DeleteToolStripMenuItem1.Text = "Delete"
        '
        'AddTypeToolStripMenuItem
        '
        Me.AddTypeToolStripMenuItem.Name = "AddTypeToolStripMenuItem"
        Me.AddTypeToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.AddTypeToolStripMenuItem.Text = "Add Type"
        '
        'CalendarView
        '
        Me.CalendarView.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CalendarView.Location = New System.Drawing.Point(2, 3)
        Me.CalendarView.Name = "CalendarView"
        Me.CalendarView.Size = New System.Drawing.Size(786, 553)
        Me.CalendarView.TabIndex = 1
        Me.CalendarView.Visible = False
        '
        'ReminderList
        '
        Me.ReminderList.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ReminderList.AllowColumnReorder = True
        Me.ReminderList.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ReminderList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ListItems, ColumnHeader3, Me.ListDate, Me.ListTime, Me.ListTries, Me.ListTryInterval, Me.ListOnCell, Me.ListVoiceSMS, Me.ListCellNumber, Me.ListDateCreated, Me.ListTimeCreated, Me.ListisActive, Me.ListReference})
        Me.ReminderList.ContextMenuStrip = Me.listMenu
        Me.ReminderList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReminderList.FullRowSelect = True
        Me.ReminderList.LabelEdit = True
        Me.ReminderList.Location = New System.Drawing.Point(2, 3)
        Me.ReminderList.MultiSelect = False
        Me.ReminderList.Name = "ReminderList"
        Me.ReminderList.ShowItemToolTips = True
        Me.ReminderList.Size = New System.Drawing.Size(783, 95)
        Me.ReminderList.TabIndex = 0
        Me.ReminderList.UseCompatibleStateImageBehavior = False
        Me.ReminderList.View = System.Windows.Forms.View.Details
        Me.ReminderList.Visible = False
        '
        'ListItems
        '
        Me.ListItems.Name = "ListItems"
        Me.ListItems.Text = "Item"
        Me.ListItems.Width = 40
        '
        'ListDate
        '
        Me.ListDate.Name = "ListDate"
        Me.ListDate.Text = "Date"
        Me.ListDate.Width = 71
        '
        'ListTime
        '
        Me.ListTime.Name = "ListTime"
        Me.ListTime.Text = "Time"
        Me.ListTime.Width = 77
        '
        'ListTries
        '
        Me.ListTries.Name = "ListTries"
        Me.ListTries.Text = "Tries"
        Me.ListTries.Width = 51
        '
        'ListTryInterval
        '
        Me.ListTryInterval.Name = "ListTryInterval"
        Me.ListTryInterval.Text = "Next Try"
        Me.ListTryInterval.Width = 86
        '
        'ListOnCell
        '
        Me.ListOnCell.Name = "ListOnCell"
        Me.ListOnCell.Text = "On Cell"
        Me.ListOnCell.Width = 50
        '
        'ListVoiceSMS
        '
        Me.ListVoiceSMS.Name = "ListVoiceSMS"
        Me.ListVoiceSMS.Text = "Voice/SMS"
        Me.ListVoiceSMS.Width = 0
        '
        'ListCellNumber
        '
        Me.ListCellNumber.Name = "ListCellNumber"
        Me.ListCellNumber.Text = "Cell Number"
        Me.ListCellNumber.Width = 111
        '
        'ListDateCreated
        '
        Me.ListDateCreated.Name = "ListDateCreated"
        Me.ListDateCreated.Text = "Date Modified"
        Me.ListDateCreated.Width = 90
        '
        'ListTimeCreated
        '
        Me.ListTimeCreated.Name = "ListTimeCreated"
        Me.ListTimeCreated.Text = "Time Modified"
        Me.ListTimeCreated.Width = 96
        '
        'ListisActive
        '
        Me.ListisActive.Name = "ListisActive"
        Me.ListisActive.Text = "isActive"
        Me.ListisActive.Width = 53
        '
        'ListReference
        '
        Me.ListReference.Name = "ListReference"
        Me.ListReference.Text = "Reference"
        Me.ListReference.Width = 0
        '
        'reminderBox
        '
        Me.reminderBox.Controls.Add(Me.txtReminder)
        Me.reminderBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.reminderBox.Location = New System.Drawing.Point(0, 0)
        Me.reminderBox.Name = "reminderBox"
        Me.reminderBox.Size = New System.Drawing.Size(880, 62)
        Me.reminderBox.TabIndex = 0
        Me.reminderBox.TabStop = False
        Me.reminderBox.Text = "Reminder"
        '
        'txtReminder
        '
        Me.txtReminder.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtReminder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReminder.Location = New System.Drawing.Point(3, 16)
        Me.txtReminder.Multiline = True
        Me.txtReminder.Name = "txtReminder"
        Me.txtReminder.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReminder.Size = New System.Drawing.Size(874, 43)
        Me.txtReminder.TabIndex = 0
        '
        'VRToolStrip
        '
        Me.VRToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayReminder, Me.StopReminder, Me.ToolStripSeparator2, Me.CallReminder, Me.hangUp, Me.ToolStripSeparator3, Me.NewReminder, Me.Options, Me.DefaultOptions, Me.ToolStripSeparator1, Me.DataBackup, Me.Compact, Me.Restore, Me.displayCalendar, Me.lblSelectedDate, Me.ToolStripSeparator4, Me.lblSelectedType})
        Me.VRToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.VRToolStrip.Name = "VRToolStrip"
        Me.VRToolStrip.Size = New System.Drawing.Size(882, 25)
        Me.VRToolStrip.TabIndex = 7
        '
        'PlayReminder
        '
        Me.PlayReminder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PlayReminder.Enabled = False
        Me.PlayReminder.Image = CType(resources.GetObject("PlayReminder.Image"), System.Drawing.Image)
        Me.PlayReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PlayReminder.Name = "PlayReminder"
        Me.PlayReminder.Size = New System.Drawing.Size(23, 22)
        Me.PlayReminder.Text = "Play Reminder"
        '
        'StopReminder
        '
        Me.StopReminder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StopReminder.Image = CType(resources.GetObject("StopReminder.Image"), System.Drawing.Image)
        Me.StopReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StopReminder.Name = "StopReminder"
        Me.StopReminder.Size = New System.Drawing.Size(23, 22)
        Me.StopReminder.Text = "Stop Reminder"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'CallReminder
        '
        Me.CallReminder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CallReminder.Enabled = False
        Me.CallReminder.Image = CType(resources.GetObject("CallReminder.Image"), System.Drawing.Image)
        Me.CallReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CallReminder.Name = "CallReminder"
        Me.CallReminder.Size = New System.Drawing.Size(23, 22)
        Me.CallReminder.Text = "Call Reminder"
        '
        'hangUp
        '
        Me.hangUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.hangUp.Image = CType(resources.GetObject("hangUp.Image"), System.Drawing.Image)
        Me.hangUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.hangUp.Name = "hangUp"
        Me.hangUp.Size = New System.Drawing.Size(23, 22)
        Me.hangUp.Text = "Hang Up"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'NewReminder
        '
        Me.NewReminder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewReminder.Image = CType(resources.GetObject("NewReminder.Image"), System.Drawing.Image)
        Me.NewReminder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewReminder.Name = "NewReminder"
        Me.NewReminder.Size = New System.Drawing.Size(23, 22)
        Me.NewReminder.Text = "New Reminder"
        '
        'Options
        '
        Me.Options.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Options.Image = CType(resources.GetObject("Options.Image"), System.Drawing.Image)
        Me.Options.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Options.Name = "Options"
        Me.Options.Size = New System.Drawing.Size(23, 22)
        Me.Options.Text = "Reminder Settings"
        '
        'DefaultOptions
        '
        Me.DefaultOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DefaultOptions.Image = CType(resources.GetObject("DefaultOptions.Image"), System.Drawing.Image)
        Me.DefaultOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DefaultOptions.Name = "DefaultOptions"
        Me.DefaultOptions.Size = New System.Drawing.Size(23, 22)
        Me.DefaultOptions.Text = "Reset to Original Settings"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DataBackup
        '
        Me.DataBackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DataBackup.Image = CType(resources.GetObject("DataBackup.Image"), System.Drawing.Image)
        Me.DataBackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DataBackup.Name = "DataBackup"
        Me.DataBackup.Size = New System.Drawing.Size(23, 22)
        Me.DataBackup.Text = "Data Backup"
        '
        'Compact
        '
        Me.Compact.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Compact.Image = CType(resources.GetObject("Compact.Image"), System.Drawing.Image)
        Me.Compact.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Compact.Name = "Compact"
        Me.Compact.Size = New System.Drawing.Size(23, 22)
        Me.Compact.Text = "Data Compress"
        '
        'Restore
        '
        Me.Restore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Restore.Image = CType(resources.GetObject("Restore.Image"), System.Drawing.Image)
        Me.Restore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Restore.Name = "Restore"
        Me.Restore.Size = New System.Drawing.Size(23, 22)
        Me.Restore.Text = "Restore backup"
        '
        'displayCalendar
        '
        Me.displayCalendar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.displayCalendar.Image = My.Resources.Resources.CalendarImage
        Me.displayCalendar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.displayCalendar.Name = "displayCalendar"
        Me.displayCalendar.Size = New System.Drawing.Size(23, 22)
        Me.displayCalendar.Text = "Switch Modes"
        '
        'lblSelectedDate
        '
        Me.lblSelectedDate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblSelectedDate.AutoToolTip = True
        Me.lblSelectedDate.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.lblSelectedDate.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSelectedDate.Name = "lblSelectedDate"
        Me.lblSelectedDate.Size = New System.Drawing.Size(269, 22)
        Me.lblSelectedDate.Text = "Wednesday, December 22, 2006"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'lblSelectedType
        '
        Me.lblSelectedType.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblSelectedType.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblSelectedType.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSelectedType.Name = "lblSelectedType"
        Me.lblSelectedType.Size = New System.Drawing.Size(94, 22)
        Me.lblSelectedType.Text = "Selected Type"
        Me.lblSelectedType.ToolTipText = "Selected Type"
        '
        'TimerAutomatedAnsweringDevice
        '
        Me.TimerAutomatedAnsweringDevice.Interval = 2000
        '
        'PromptTimer
        '
        Me.PromptTimer.Interval = 2000
        '
        'ComboDevice
        '
        Me.ComboDevice.FormattingEnabled = True
        Me.ComboDevice.Location = New System.Drawing.Point(119, 653)
        Me.ComboDevice.Name = "ComboDevice"
        Me.ComboDevice.Size = New System.Drawing.Size(29, 21)
        Me.ComboDevice.TabIndex = 9
        '
        'cbxReminderID
        '
        Me.cbxReminderID.DataSource = Me.ReminderBindingSource
        Me.cbxReminderID.DisplayMember = "ReminderID"
        Me.cbxReminderID.FormattingEnabled = True
        Me.cbxReminderID.Location = New System.Drawing.Point(39, 654)
        Me.cbxReminderID.Name = "cbxReminderID"
        Me.cbxReminderID.Size = New System.Drawing.Size(36, 21)
        Me.cbxReminderID.TabIndex = 10
        Me.cbxReminderID.ValueMember = "ReminderID"
        Me.cbxReminderID.Visible = False
        '
        'ReminderBindingSource
        '
        Me.ReminderBindingSource.DataMember = "Reminder"
        Me.ReminderBindingSource.DataSource = Me.ReminderDS
        '
        'ReminderDS
        '
        Me.ReminderDS.DataSetName = "VoiceReminderDS"
        Me.ReminderDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReminderTableAdapter
        '
        Me.ReminderTableAdapter.ClearBeforeFill = True
        '
        'cbxReminderType
        '
        Me.cbxReminderType.DataSource = Me.ReminderTypeBindingSource
        Me.cbxReminderType.DisplayMember = "ReminderType"
        Me.cbxReminderType.FormattingEnabled = True
        Me.cbxReminderType.Location = New System.Drawing.Point(81, 654)
        Me.cbxReminderType.Name = "cbxReminderType"
        Me.cbxReminderType.Size = New System.Drawing.Size(32, 21)
        Me.cbxReminderType.TabIndex = 11
        Me.cbxReminderType.ValueMember = "ReminderType"
        Me.cbxReminderType.Visible = False
        '
        'ReminderTypeBindingSource
        '
        Me.ReminderTypeBindingSource.DataMember = "ReminderType"
        Me.ReminderTypeBindingSource.DataSource = Me.ReminderDS
        '
        'ReminderTypeTableAdapter
        '
        Me.ReminderTypeTableAdapter.ClearBeforeFill = True
        '
        'AnounceReminder
        '
        Me.AnounceReminder.Interval = 1000
        '
        'MsgNotify
        '
        Me.MsgNotify.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.MsgNotify.Icon = CType(resources.GetObject("MsgNotify.Icon"), System.Drawing.Icon)
        '
        'endCall
        '
        Me.endCall.Interval = 5000
        '
        'tmrDuration
        '
        Me.tmrDuration.Interval = 300000
        '
        'tmrBackup
        '
        Me.tmrBackup.Interval = 600000
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "DirectReminderHelp.chm"
        '
        'tmrRunRForm
        '
        Me.tmrRunRForm.Interval = 10000
        '
        'tmrActivate
        '
        Me.tmrActivate.Interval = 10
        '
        'cbxTipoDeMensaje
        '
        Me.cbxTipoDeMensaje.DataSource = Me.TipoDeMensajeBindingSource
        Me.cbxTipoDeMensaje.DisplayMember = "TipoDeMensaje"
        Me.cbxTipoDeMensaje.FormattingEnabled = True
        Me.cbxTipoDeMensaje.Location = New System.Drawing.Point(154, 653)
        Me.cbxTipoDeMensaje.Name = "cbxTipoDeMensaje"
        Me.cbxTipoDeMensaje.Size = New System.Drawing.Size(38, 21)
        Me.cbxTipoDeMensaje.TabIndex = 14
        Me.cbxTipoDeMensaje.ValueMember = "TipoDeMensaje"
        Me.cbxTipoDeMensaje.Visible = False
        '
        'TipoDeMensajeBindingSource
        '
        Me.TipoDeMensajeBindingSource.DataMember = "TipoDeMensaje"
        Me.TipoDeMensajeBindingSource.DataSource = Me.ReminderDS
        '
        'TipoDeMensajeTableAdapter
        '
        Me.TipoDeMensajeTableAdapter.ClearBeforeFill = True
        '
        'reminderTip
        '
        Me.reminderTip.AutomaticDelay = 100
        Me.reminderTip.AutoPopDelay = 3000
        Me.reminderTip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.reminderTip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.reminderTip.InitialDelay = 100
        Me.reminderTip.IsBalloon = True
        Me.reminderTip.ReshowDelay = 20
        '
        'mTAPIEx
        '
        Me.mTAPIEx.Enabled = True
        Me.mTAPIEx.Location = New System.Drawing.Point(3, 644)
        Me.mTAPIEx.Name = "mTAPIEx"
        Me.mTAPIEx.OcxState = CType(resources.GetObject("mTAPIEx.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mTAPIEx.Size = New System.Drawing.Size(30, 30)
        Me.mTAPIEx.TabIndex = 15
        Me.mTAPIEx.Visible = False
        '
        'frmDirectReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(882, 721)
        Me.Controls.Add(Me.mTAPIEx)
        Me.Controls.Add(Me.VRToolStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.cbxTipoDeMensaje)
        Me.Controls.Add(Me.MainContainer)
        Me.Controls.Add(Me.ComboDevice)
        Me.Controls.Add(Me.cbxReminderType)
        Me.Controls.Add(Me.cbxReminderID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmDirectReminder"
        Me.Text = "Direct Reminder"
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.NotifyMenu.ResumeLayout(False)
        Me.listMenu.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.MainContainer.Panel1.ResumeLayout(False)
        Me.MainContainer.Panel2.ResumeLayout(False)
        Me.MainContainer.ResumeLayout(False)
        Me.SubContainer.Panel1.ResumeLayout(False)
        Me.SubContainer.Panel2.ResumeLayout(False)
        Me.SubContainer.ResumeLayout(False)
        Me.TypeListMenu.ResumeLayout(False)
        Me.reminderBox.ResumeLayout(False)
        Me.reminderBox.PerformLayout()
        Me.VRToolStrip.ResumeLayout(False)
        Me.VRToolStrip.PerformLayout()
        CType(Me.ReminderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReminderDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReminderTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoDeMensajeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mTAPIEx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
