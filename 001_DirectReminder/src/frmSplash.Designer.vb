Partial Class frmSplash
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents imgPerson As System.Windows.Forms.PictureBox
    Public WithEvents imgCalendar As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.imgPerson = New System.Windows.Forms.PictureBox()
        Me.imgCalendar = New System.Windows.Forms.PictureBox()
        Me.upperBanner = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.theProgressBar = New System.Windows.Forms.ProgressBar()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tmrClose = New System.Timers.Timer()
        Me.Frame1.SuspendLayout()
        CType(Me.imgPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upperBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tmrClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Frame1.Controls.Add(Me.imgPerson)
        Me.Frame1.Controls.Add(Me.imgCalendar)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 116)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(569, 281)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        '
        'imgPerson
        '
        Me.imgPerson.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPerson.Image = CType(resources.GetObject("imgPerson.Image"), System.Drawing.Image)
        Me.imgPerson.Location = New System.Drawing.Point(384, 21)
        Me.imgPerson.Name = "imgPerson"
        Me.imgPerson.Size = New System.Drawing.Size(176, 253)
        Me.imgPerson.TabIndex = 0
        Me.imgPerson.TabStop = False
        '
        'imgCalendar
        '
        Me.imgCalendar.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCalendar.Image = CType(resources.GetObject("imgCalendar.Image"), System.Drawing.Image)
        Me.imgCalendar.Location = New System.Drawing.Point(8, 16)
        Me.imgCalendar.Name = "imgCalendar"
        Me.imgCalendar.Size = New System.Drawing.Size(380, 256)
        Me.imgCalendar.TabIndex = 1
        Me.imgCalendar.TabStop = False
        '
        'upperBanner
        '
        Me.upperBanner.Image = CType(resources.GetObject("upperBanner.Image"), System.Drawing.Image)
        Me.upperBanner.InitialImage = CType(resources.GetObject("upperBanner.InitialImage"), System.Drawing.Image)
        Me.upperBanner.Location = New System.Drawing.Point(16, 12)
        Me.upperBanner.Name = "upperBanner"
        Me.upperBanner.Size = New System.Drawing.Size(569, 50)
        Me.upperBanner.TabIndex = 10
        Me.upperBanner.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(16, 404)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(1501, 14)
        Me.lblInfo.TabIndex = 11
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'theProgressBar
        '
        Me.theProgressBar.Location = New System.Drawing.Point(16, 473)
        Me.theProgressBar.MarqueeAnimationSpeed = 20
        Me.theProgressBar.Name = "theProgressBar"
        Me.theProgressBar.Size = New System.Drawing.Size(569, 10)
        Me.theProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.theProgressBar.TabIndex = 13
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(130, 71)
        Me.lblTitle.MaximumSize = New System.Drawing.Size(600, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(334, 42)
        Me.lblTitle.TabIndex = 15
        Me.lblTitle.Text = resources.GetString("lblTitle.Text")
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrClose
        '
        Me.tmrClose.Interval = 2300.0R
        Me.tmrClose.SynchronizingObject = Me
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(595, 495)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.theProgressBar)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.upperBanner)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Frame1.ResumeLayout(False)
        CType(Me.imgPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upperBanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tmrClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents upperBanner As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents theProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tmrClose As System.Timers.Timer
#End Region 
End Class
