<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class calendarDay
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(calendarDay))
        Me.dayNumberBox = New System.Windows.Forms.GroupBox
        Me.listMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.ActivateReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeactivateReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteReminderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.PlayReminderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PlayOnPhoneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.lblDate10 = New System.Windows.Forms.Label
        Me.lblDate9 = New System.Windows.Forms.Label
        Me.lblDate8 = New System.Windows.Forms.Label
        Me.lblDate7 = New System.Windows.Forms.Label
        Me.lblDate6 = New System.Windows.Forms.Label
        Me.lblDate5 = New System.Windows.Forms.Label
        Me.lblDate4 = New System.Windows.Forms.Label
        Me.lblDate3 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.dayNumberBox.SuspendLayout()
        Me.listMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'dayNumberBox
        '
        Me.dayNumberBox.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.dayNumberBox.ContextMenuStrip = Me.listMenu
        Me.dayNumberBox.Controls.Add(Me.lblDate10)
        Me.dayNumberBox.Controls.Add(Me.lblDate9)
        Me.dayNumberBox.Controls.Add(Me.lblDate8)
        Me.dayNumberBox.Controls.Add(Me.lblDate7)
        Me.dayNumberBox.Controls.Add(Me.lblDate6)
        Me.dayNumberBox.Controls.Add(Me.lblDate5)
        Me.dayNumberBox.Controls.Add(Me.lblDate4)
        Me.dayNumberBox.Controls.Add(Me.lblDate3)
        Me.dayNumberBox.Controls.Add(Me.lblDate2)
        Me.dayNumberBox.Controls.Add(Me.lblDate1)
        Me.dayNumberBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dayNumberBox.Location = New System.Drawing.Point(0, 0)
        Me.dayNumberBox.Name = "dayNumberBox"
        Me.dayNumberBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dayNumberBox.Size = New System.Drawing.Size(115, 102)
        Me.dayNumberBox.TabIndex = 2
        Me.dayNumberBox.TabStop = False
        Me.dayNumberBox.Text = "0"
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
        Me.UpdateTimeToolStripMenuItem.Enabled = False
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
        'lblDate10
        '
        Me.lblDate10.AllowDrop = True
        Me.lblDate10.AutoSize = True
        Me.lblDate10.ContextMenuStrip = Me.listMenu
        Me.lblDate10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate10.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate10.Location = New System.Drawing.Point(57, 63)
        Me.lblDate10.Name = "lblDate10"
        Me.lblDate10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate10.Size = New System.Drawing.Size(53, 13)
        Me.lblDate10.TabIndex = 10
        Me.lblDate10.Text = "12:45 PM"
        Me.lblDate10.Visible = False
        '
        'lblDate9
        '
        Me.lblDate9.AllowDrop = True
        Me.lblDate9.AutoSize = True
        Me.lblDate9.ContextMenuStrip = Me.listMenu
        Me.lblDate9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate9.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate9.Location = New System.Drawing.Point(57, 50)
        Me.lblDate9.Name = "lblDate9"
        Me.lblDate9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate9.Size = New System.Drawing.Size(53, 13)
        Me.lblDate9.TabIndex = 9
        Me.lblDate9.Text = "12:45 PM"
        Me.lblDate9.Visible = False
        '
        'lblDate8
        '
        Me.lblDate8.AllowDrop = True
        Me.lblDate8.AutoSize = True
        Me.lblDate8.ContextMenuStrip = Me.listMenu
        Me.lblDate8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate8.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate8.Location = New System.Drawing.Point(57, 37)
        Me.lblDate8.Name = "lblDate8"
        Me.lblDate8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate8.Size = New System.Drawing.Size(53, 13)
        Me.lblDate8.TabIndex = 8
        Me.lblDate8.Text = "12:45 PM"
        Me.lblDate8.Visible = False
        '
        'lblDate7
        '
        Me.lblDate7.AllowDrop = True
        Me.lblDate7.AutoSize = True
        Me.lblDate7.ContextMenuStrip = Me.listMenu
        Me.lblDate7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate7.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate7.Location = New System.Drawing.Point(56, 25)
        Me.lblDate7.Name = "lblDate7"
        Me.lblDate7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate7.Size = New System.Drawing.Size(53, 13)
        Me.lblDate7.TabIndex = 7
        Me.lblDate7.Text = "12:45 PM"
        Me.lblDate7.Visible = False
        '
        'lblDate6
        '
        Me.lblDate6.AllowDrop = True
        Me.lblDate6.AutoSize = True
        Me.lblDate6.ContextMenuStrip = Me.listMenu
        Me.lblDate6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate6.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate6.Location = New System.Drawing.Point(56, 12)
        Me.lblDate6.Name = "lblDate6"
        Me.lblDate6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate6.Size = New System.Drawing.Size(53, 13)
        Me.lblDate6.TabIndex = 6
        Me.lblDate6.Text = "12:45 PM"
        Me.lblDate6.Visible = False
        '
        'lblDate5
        '
        Me.lblDate5.AllowDrop = True
        Me.lblDate5.AutoSize = True
        Me.lblDate5.ContextMenuStrip = Me.listMenu
        Me.lblDate5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate5.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate5.Location = New System.Drawing.Point(4, 63)
        Me.lblDate5.Name = "lblDate5"
        Me.lblDate5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate5.Size = New System.Drawing.Size(53, 13)
        Me.lblDate5.TabIndex = 5
        Me.lblDate5.Text = "12:45 PM"
        Me.lblDate5.Visible = False
        '
        'lblDate4
        '
        Me.lblDate4.AllowDrop = True
        Me.lblDate4.AutoSize = True
        Me.lblDate4.ContextMenuStrip = Me.listMenu
        Me.lblDate4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate4.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate4.Location = New System.Drawing.Point(4, 50)
        Me.lblDate4.Name = "lblDate4"
        Me.lblDate4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate4.Size = New System.Drawing.Size(53, 13)
        Me.lblDate4.TabIndex = 4
        Me.lblDate4.Text = "12:45 PM"
        Me.lblDate4.Visible = False
        '
        'lblDate3
        '
        Me.lblDate3.AllowDrop = True
        Me.lblDate3.AutoSize = True
        Me.lblDate3.ContextMenuStrip = Me.listMenu
        Me.lblDate3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate3.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate3.Location = New System.Drawing.Point(4, 37)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate3.Size = New System.Drawing.Size(53, 13)
        Me.lblDate3.TabIndex = 3
        Me.lblDate3.Text = "12:45 PM"
        Me.lblDate3.Visible = False
        '
        'lblDate2
        '
        Me.lblDate2.AllowDrop = True
        Me.lblDate2.AutoSize = True
        Me.lblDate2.ContextMenuStrip = Me.listMenu
        Me.lblDate2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate2.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate2.Location = New System.Drawing.Point(3, 25)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate2.Size = New System.Drawing.Size(53, 13)
        Me.lblDate2.TabIndex = 2
        Me.lblDate2.Text = "12:45 PM"
        Me.lblDate2.Visible = False
        '
        'lblDate1
        '
        Me.lblDate1.AllowDrop = True
        Me.lblDate1.AutoSize = True
        Me.lblDate1.ContextMenuStrip = Me.listMenu
        Me.lblDate1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate1.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDate1.Location = New System.Drawing.Point(3, 12)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate1.Size = New System.Drawing.Size(53, 13)
        Me.lblDate1.TabIndex = 1
        Me.lblDate1.Text = "12:45 PM"
        Me.lblDate1.Visible = False
        '
        'calendarDay
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.dayNumberBox)
        Me.Name = "calendarDay"
        Me.Size = New System.Drawing.Size(115, 102)
        Me.dayNumberBox.ResumeLayout(False)
        Me.dayNumberBox.PerformLayout()
        Me.listMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dayNumberBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblDate5 As System.Windows.Forms.Label
    Friend WithEvents lblDate4 As System.Windows.Forms.Label
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblDate10 As System.Windows.Forms.Label
    Friend WithEvents lblDate9 As System.Windows.Forms.Label
    Friend WithEvents lblDate8 As System.Windows.Forms.Label
    Friend WithEvents lblDate7 As System.Windows.Forms.Label
    Friend WithEvents lblDate6 As System.Windows.Forms.Label
    Friend WithEvents listMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeactivateReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteReminderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlayReminderToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayOnPhoneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
