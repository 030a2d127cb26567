<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalendar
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
        Me.calDate = New System.Windows.Forms.MonthCalendar
        Me.cmdDone = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'calDate
        '
        Me.calDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calDate.Location = New System.Drawing.Point(6, 6)
        Me.calDate.MaxSelectionCount = 1
        Me.calDate.Name = "calDate"
        Me.calDate.TabIndex = 0
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdDone.Location = New System.Drawing.Point(6, 204)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(55, 23)
        Me.cmdDone.TabIndex = 1
        Me.cmdDone.Text = "&Done"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'frmCalendar
        '
        Me.AcceptButton = Me.cmdDone
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(240, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.calDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalendar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents calDate As System.Windows.Forms.MonthCalendar
    Friend WithEvents cmdDone As System.Windows.Forms.Button
End Class
