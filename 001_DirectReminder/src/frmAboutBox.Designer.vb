Partial Class frmAboutBox

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblSupport As System.Windows.Forms.Label
    Friend WithEvents lblFeedBack As System.Windows.Forms.Label
    Friend WithEvents txtDisclamer As System.Windows.Forms.TextBox
    Friend WithEvents lblCopyRightNotice As System.Windows.Forms.Label
    Friend WithEvents cmdLicense As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblSupport = New System.Windows.Forms.Label()
        Me.lblFeedBack = New System.Windows.Forms.Label()
        Me.txtDisclamer = New System.Windows.Forms.TextBox()
        Me.lblCopyRightNotice = New System.Windows.Forms.Label()
        Me.cmdLicense = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProductName
        '
        Me.lblProductName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.Location = New System.Drawing.Point(12, 9)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(456, 20)
        Me.lblProductName.TabIndex = 0
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(12, 32)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(456, 17)
        Me.lblVersion.TabIndex = 1
        '
        'lblCopyright
        '
        Me.lblCopyright.Location = New System.Drawing.Point(12, 52)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(456, 17)
        Me.lblCopyright.TabIndex = 2
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Location = New System.Drawing.Point(12, 72)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(456, 17)
        Me.lblCompanyName.TabIndex = 3
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtDescription.Location = New System.Drawing.Point(12, 96)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(456, 56)
        Me.txtDescription.TabIndex = 4
        Me.txtDescription.TabStop = False
        '
        'lblSupport
        '
        Me.lblSupport.Location = New System.Drawing.Point(12, 160)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(456, 17)
        Me.lblSupport.TabIndex = 5
        '
        'lblFeedBack
        '
        Me.lblFeedBack.Location = New System.Drawing.Point(12, 180)
        Me.lblFeedBack.Name = "lblFeedBack"
        Me.lblFeedBack.Size = New System.Drawing.Size(456, 17)
        Me.lblFeedBack.TabIndex = 6
        '
        'txtDisclamer
        '
        Me.txtDisclamer.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtDisclamer.Location = New System.Drawing.Point(12, 204)
        Me.txtDisclamer.Multiline = True
        Me.txtDisclamer.Name = "txtDisclamer"
        Me.txtDisclamer.ReadOnly = True
        Me.txtDisclamer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDisclamer.Size = New System.Drawing.Size(456, 120)
        Me.txtDisclamer.TabIndex = 7
        Me.txtDisclamer.TabStop = False
        '
        'lblCopyRightNotice
        '
        Me.lblCopyRightNotice.Location = New System.Drawing.Point(12, 332)
        Me.lblCopyRightNotice.Name = "lblCopyRightNotice"
        Me.lblCopyRightNotice.Size = New System.Drawing.Size(456, 56)
        Me.lblCopyRightNotice.TabIndex = 8
        '
        'cmdLicense
        '
        Me.cmdLicense.Location = New System.Drawing.Point(256, 396)
        Me.cmdLicense.Name = "cmdLicense"
        Me.cmdLicense.Size = New System.Drawing.Size(100, 25)
        Me.cmdLicense.TabIndex = 9
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(368, 396)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(100, 25)
        Me.cmdClose.TabIndex = 10
        '
        'frmAboutBox
        '
        Me.AcceptButton = Me.cmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(480, 433)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdLicense)
        Me.Controls.Add(Me.lblCopyRightNotice)
        Me.Controls.Add(Me.txtDisclamer)
        Me.Controls.Add(Me.lblFeedBack)
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblProductName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAboutBox"
        Me.ShowIcon = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
