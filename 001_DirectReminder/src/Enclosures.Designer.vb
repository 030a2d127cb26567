<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Enclosures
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
        Me.lblInfo = New System.Windows.Forms.Label
        Me.grpActivation = New System.Windows.Forms.GroupBox
        Me.lblActivation = New System.Windows.Forms.Label
        Me.txtActivation = New System.Windows.Forms.TextBox
        Me.grpAuthentication = New System.Windows.Forms.GroupBox
        Me.lblAuthentication = New System.Windows.Forms.Label
        Me.txtAuthentication = New System.Windows.Forms.TextBox
        Me.lblBuy = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblWeb = New System.Windows.Forms.Label
        Me.cmdActivate = New System.Windows.Forms.Button
        Me.cmdTrial = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.grpActivation.SuspendLayout()
        Me.grpAuthentication.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(416, 56)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "To activate once you buy it enter the activation and authentication keys  then click the ""Activate"" button to activate Direct Reminder.  If you like to further try on the program, please press ""Trial."
        '
        'grpActivation
        '
        Me.grpActivation.Controls.Add(Me.lblActivation)
        Me.grpActivation.Controls.Add(Me.txtActivation)
        Me.grpActivation.Location = New System.Drawing.Point(12, 68)
        Me.grpActivation.Name = "grpActivation"
        Me.grpActivation.Size = New System.Drawing.Size(416, 50)
        Me.grpActivation.TabIndex = 1
        Me.grpActivation.TabStop = False
        Me.grpActivation.Text = "Activation Code"
        '
        'lblActivation
        '
        Me.lblActivation.Location = New System.Drawing.Point(6, 21)
        Me.lblActivation.Name = "lblActivation"
        Me.lblActivation.Size = New System.Drawing.Size(120, 13)
        Me.lblActivation.TabIndex = 0
        Me.lblActivation.Text = "Activation Key"
        '
        'txtActivation
        '
        Me.txtActivation.Location = New System.Drawing.Point(132, 18)
        Me.txtActivation.Name = "txtActivation"
        Me.txtActivation.Size = New System.Drawing.Size(274, 20)
        Me.txtActivation.TabIndex = 1
        '
        'grpAuthentication
        '
        Me.grpAuthentication.Controls.Add(Me.lblAuthentication)
        Me.grpAuthentication.Controls.Add(Me.txtAuthentication)
        Me.grpAuthentication.Location = New System.Drawing.Point(12, 124)
        Me.grpAuthentication.Name = "grpAuthentication"
        Me.grpAuthentication.Size = New System.Drawing.Size(416, 50)
        Me.grpAuthentication.TabIndex = 2
        Me.grpAuthentication.TabStop = False
        Me.grpAuthentication.Text = "Authentication Code"
        '
        'lblAuthentication
        '
        Me.lblAuthentication.Location = New System.Drawing.Point(6, 21)
        Me.lblAuthentication.Name = "lblAuthentication"
        Me.lblAuthentication.Size = New System.Drawing.Size(120, 13)
        Me.lblAuthentication.TabIndex = 0
        Me.lblAuthentication.Text = "Authentication Key"
        '
        'txtAuthentication
        '
        Me.txtAuthentication.Location = New System.Drawing.Point(132, 18)
        Me.txtAuthentication.Name = "txtAuthentication"
        Me.txtAuthentication.Size = New System.Drawing.Size(274, 20)
        Me.txtAuthentication.TabIndex = 1
        '
        'lblBuy
        '
        Me.lblBuy.Location = New System.Drawing.Point(12, 182)
        Me.lblBuy.Name = "lblBuy"
        Me.lblBuy.Size = New System.Drawing.Size(416, 30)
        Me.lblBuy.TabIndex = 3
        Me.lblBuy.Text = "Please enter activation and authentication keys once you buy the product.  Thanks."
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(12, 216)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(416, 13)
        Me.lblAddress.TabIndex = 4
        Me.lblAddress.Text = "To order Direct Reminder visit:"
        '
        'lblWeb
        '
        Me.lblWeb.Location = New System.Drawing.Point(12, 232)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(416, 13)
        Me.lblWeb.TabIndex = 5
        Me.lblWeb.Text = "http://www.updates.example"
        '
        'cmdActivate
        '
        Me.cmdActivate.Location = New System.Drawing.Point(172, 260)
        Me.cmdActivate.Name = "cmdActivate"
        Me.cmdActivate.Size = New System.Drawing.Size(80, 23)
        Me.cmdActivate.TabIndex = 6
        Me.cmdActivate.Text = "&Activate"
        Me.cmdActivate.UseVisualStyleBackColor = True
        '
        'cmdTrial
        '
        Me.cmdTrial.Location = New System.Drawing.Point(260, 260)
        Me.cmdTrial.Name = "cmdTrial"
        Me.cmdTrial.Size = New System.Drawing.Size(80, 23)
        Me.cmdTrial.TabIndex = 7
        Me.cmdTrial.Text = "&Trial"
        Me.cmdTrial.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(348, 260)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 23)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Enclosures
        '
        Me.AcceptButton = Me.cmdActivate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(440, 295)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.grpActivation)
        Me.Controls.Add(Me.grpAuthentication)
        Me.Controls.Add(Me.lblBuy)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblWeb)
        Me.Controls.Add(Me.cmdActivate)
        Me.Controls.Add(Me.cmdTrial)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Enclosures"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Direct Reminder"
        Me.grpActivation.ResumeLayout(False)
        Me.grpActivation.PerformLayout()
        Me.grpAuthentication.ResumeLayout(False)
        Me.grpAuthentication.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grpActivation As System.Windows.Forms.GroupBox
    Friend WithEvents lblActivation As System.Windows.Forms.Label
    Friend WithEvents txtActivation As System.Windows.Forms.TextBox
    Friend WithEvents grpAuthentication As System.Windows.Forms.GroupBox
    Friend WithEvents lblAuthentication As System.Windows.Forms.Label
    Friend WithEvents txtAuthentication As System.Windows.Forms.TextBox
    Friend WithEvents lblBuy As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblWeb As System.Windows.Forms.Label
    Friend WithEvents cmdActivate As System.Windows.Forms.Button
    Friend WithEvents cmdTrial As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
