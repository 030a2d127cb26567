<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Class frmEditReminder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditReminder))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkByCell = New System.Windows.Forms.CheckBox
        Me.cmdDate = New System.Windows.Forms.Button
        Me.cbxInterval = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbxTries = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCellNumber = New System.Windows.Forms.TextBox
        Me.txtOwner = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdTime = New System.Windows.Forms.Button
        Me.cbxReminderType = New System.Windows.Forms.ComboBox
        Me.TipoDeMensajeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VoiceReminderDSA = New DirectReminder.ProgramDS
        Me.Label1 = New System.Windows.Forms.Label
        Me.ReminderTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkEnableSMS = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtReminder = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkAutoClose = New System.Windows.Forms.CheckBox
        Me.ReminderTypeTableAdapter = New DirectReminder.ProgramDSTableAdapters.ReminderTypeTableAdapter
        Me.TipoDeMensajeTableAdapter = New DirectReminder.ProgramDSTableAdapters.TipoDeMensajeTableAdapter
        Me.reminderType = New System.Windows.Forms.ComboBox
        Me.tipoDeMensaje = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.TipoDeMensajeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoiceReminderDSA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReminderTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkByCell)
        Me.GroupBox1.Controls.Add(Me.cmdDate)
        Me.GroupBox1.Controls.Add(Me.cbxInterval)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cbxTries)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtCellNumber)
        Me.GroupBox1.Controls.Add(Me.txtOwner)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdTime)
        Me.GroupBox1.Controls.Add(Me.cbxReminderType)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(460, 116)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Information"
        '
        'chkByCell
        '
        Me.chkByCell.AutoSize = True
        Me.chkByCell.Location = New System.Drawing.Point(226, 53)
        Me.chkByCell.Name = "chkByCell"
        Me.chkByCell.Size = New System.Drawing.Size(84, 17)
        Me.chkByCell.TabIndex = 12
        Me.chkByCell.Text = "Tel Number:"
        Me.chkByCell.UseVisualStyleBackColor = True
        '
        'cmdDate
        '
        Me.cmdDate.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdDate.Location = New System.Drawing.Point(255, 18)
        Me.cmdDate.Name = "cmdDate"
        Me.cmdDate.Size = New System.Drawing.Size(104, 23)
        Me.cmdDate.TabIndex = 2
        Me.cmdDate.Text = "Date"
        Me.cmdDate.UseVisualStyleBackColor = False
        '
        'cbxInterval
        '
        Me.cbxInterval.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxInterval.FormattingEnabled = True
        Me.cbxInterval.Location = New System.Drawing.Point(328, 81)
        Me.cbxInterval.Name = "cbxInterval"
        Me.cbxInterval.Size = New System.Drawing.Size(121, 21)
        Me.cbxInterval.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(226, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Replay  Interval:"
        '
        'cbxTries
        '
        Me.cbxTries.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxTries.FormattingEnabled = True
        Me.cbxTries.Location = New System.Drawing.Point(96, 83)
        Me.cbxTries.Name = "cbxTries"
        Me.cbxTries.Size = New System.Drawing.Size(121, 21)
        Me.cbxTries.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Replay"
        '
        'txtCellNumber
        '
        Me.txtCellNumber.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtCellNumber.Location = New System.Drawing.Point(328, 51)
        Me.txtCellNumber.Name = "txtCellNumber"
        Me.txtCellNumber.Size = New System.Drawing.Size(121, 20)
        Me.txtCellNumber.TabIndex = 7
        '
        'txtOwner
        '
        Me.txtOwner.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtOwner.Location = New System.Drawing.Point(96, 51)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(121, 20)
        Me.txtOwner.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Your Name:"
        '
        'cmdTime
        '
        Me.cmdTime.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdTime.Location = New System.Drawing.Point(368, 18)
        Me.cmdTime.Name = "cmdTime"
        Me.cmdTime.Size = New System.Drawing.Size(79, 23)
        Me.cmdTime.TabIndex = 3
        Me.cmdTime.Text = "Time"
        Me.cmdTime.UseVisualStyleBackColor = False
        '
        'cbxReminderType
        '
        Me.cbxReminderType.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cbxReminderType.DataSource = Me.ReminderTypeBindingSource
        Me.cbxReminderType.DisplayMember = "ReminderType"
        Me.cbxReminderType.FormattingEnabled = True
        Me.cbxReminderType.Location = New System.Drawing.Point(96, 20)
        Me.cbxReminderType.Name = "cbxReminderType"
        Me.cbxReminderType.Size = New System.Drawing.Size(121, 21)
        Me.cbxReminderType.TabIndex = 1
        '
        'TipoDeMensajeBindingSource
        '
        Me.TipoDeMensajeBindingSource.DataMember = "TipoDeMensaje"
        Me.TipoDeMensajeBindingSource.DataSource = Me.VoiceReminderDSA
        '
        'VoiceReminderDSA
        '
        Me.VoiceReminderDSA.DataSetName = "VoiceReminderDS"
        Me.VoiceReminderDSA.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Reminder Type:"
        '
        'ReminderTypeBindingSource
        '
        Me.ReminderTypeBindingSource.DataMember = "ReminderType"
        Me.ReminderTypeBindingSource.DataSource = Me.VoiceReminderDSA
        '
        'chkEnableSMS
        '
        Me.chkEnableSMS.AutoSize = True
        Me.chkEnableSMS.Enabled = False
        Me.chkEnableSMS.Location = New System.Drawing.Point(317, 127)
        Me.chkEnableSMS.Name = "chkEnableSMS"
        Me.chkEnableSMS.Size = New System.Drawing.Size(153, 17)
        Me.chkEnableSMS.TabIndex = 13
        Me.chkEnableSMS.Text = "Use SMS instead of Voice:"
        Me.chkEnableSMS.UseVisualStyleBackColor = True
        Me.chkEnableSMS.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtReminder)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 142)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(460, 99)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Reminder"
        '
        'txtReminder
        '
        Me.txtReminder.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtReminder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReminder.Location = New System.Drawing.Point(3, 16)
        Me.txtReminder.Multiline = True
        Me.txtReminder.Name = "txtReminder"
        Me.txtReminder.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReminder.Size = New System.Drawing.Size(454, 80)
        Me.txtReminder.TabIndex = 0
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdSave.Location = New System.Drawing.Point(11, 13)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdClose.Location = New System.Drawing.Point(218, 13)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(79, 23)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "C&ancel"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdCancel.Location = New System.Drawing.Point(114, 13)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "&Clear"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkAutoClose)
        Me.GroupBox3.Controls.Add(Me.cmdClose)
        Me.GroupBox3.Controls.Add(Me.cmdCancel)
        Me.GroupBox3.Controls.Add(Me.cmdSave)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 252)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(457, 42)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        '
        'chkAutoClose
        '
        Me.chkAutoClose.AutoSize = True
        Me.chkAutoClose.Location = New System.Drawing.Point(317, 16)
        Me.chkAutoClose.Name = "chkAutoClose"
        Me.chkAutoClose.Size = New System.Drawing.Size(117, 17)
        Me.chkAutoClose.TabIndex = 6
        Me.chkAutoClose.Text = "Close Automatically"
        Me.chkAutoClose.UseVisualStyleBackColor = True
        '
        'ReminderTypeTableAdapter
        '
        Me.ReminderTypeTableAdapter.ClearBeforeFill = True
        '
        'TipoDeMensajeTableAdapter
        '
        Me.TipoDeMensajeTableAdapter.ClearBeforeFill = True
        '
        'reminderType
        '
        Me.reminderType.DataSource = Me.ReminderTypeBindingSource
        Me.reminderType.DisplayMember = "ReminderType"
        Me.reminderType.FormattingEnabled = True
        Me.reminderType.Location = New System.Drawing.Point(73, 127)
        Me.reminderType.Name = "reminderType"
        Me.reminderType.Size = New System.Drawing.Size(29, 21)
        Me.reminderType.TabIndex = 14
        Me.reminderType.ValueMember = "ReminderType"
        Me.reminderType.Visible = False
        '
        'tipoDeMensaje
        '
        Me.tipoDeMensaje.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.tipoDeMensaje.DataSource = Me.TipoDeMensajeBindingSource
        Me.tipoDeMensaje.DisplayMember = "TipoDeMensaje"
        Me.tipoDeMensaje.FormattingEnabled = True
        Me.tipoDeMensaje.Location = New System.Drawing.Point(98, 127)
        Me.tipoDeMensaje.Name = "tipoDeMensaje"
        Me.tipoDeMensaje.Size = New System.Drawing.Size(29, 21)
        Me.tipoDeMensaje.TabIndex = 15
        Me.tipoDeMensaje.ValueMember = "TipoDeMensaje"
        Me.tipoDeMensaje.Visible = False
        '
        'frmEditReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(485, 306)
        Me.Controls.Add(Me.tipoDeMensaje)
        Me.Controls.Add(Me.reminderType)
        Me.Controls.Add(Me.chkEnableSMS)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditReminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Reminder"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TipoDeMensajeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoiceReminderDSA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReminderTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxReminderType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdTime As System.Windows.Forms.Button
    Friend WithEvents cmdDate As System.Windows.Forms.Button
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCellNumber As System.Windows.Forms.TextBox
    Friend WithEvents cbxInterval As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbxTries As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkByCell As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableSMS As System.Windows.Forms.CheckBox
    Friend WithEvents txtReminder As System.Windows.Forms.TextBox
    Friend WithEvents VoiceReminderDSA As DirectReminder.ProgramDS
    Friend WithEvents ReminderTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ReminderTypeTableAdapter As DirectReminder.ProgramDSTableAdapters.ReminderTypeTableAdapter
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoClose As System.Windows.Forms.CheckBox
    Friend WithEvents TipoDeMensajeTableAdapter As DirectReminder.ProgramDSTableAdapters.TipoDeMensajeTableAdapter
    Friend WithEvents TipoDeMensajeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents reminderType As System.Windows.Forms.ComboBox
    Friend WithEvents tipoDeMensaje As System.Windows.Forms.ComboBox
End Class
