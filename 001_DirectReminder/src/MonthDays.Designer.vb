Partial Class MonthDays
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDay1 = New System.Windows.Forms.Label
        Me.lblDay2 = New System.Windows.Forms.Label
        Me.lblDay3 = New System.Windows.Forms.Label
        Me.lblDay4 = New System.Windows.Forms.Label
        Me.lblDay5 = New System.Windows.Forms.Label
        Me.lblDay6 = New System.Windows.Forms.Label
        Me.lblDay7 = New System.Windows.Forms.Label
        Me.lblDay14 = New System.Windows.Forms.Label
        Me.lblDay13 = New System.Windows.Forms.Label
        Me.lblDay12 = New System.Windows.Forms.Label
        Me.lblDay11 = New System.Windows.Forms.Label
        Me.lblDay10 = New System.Windows.Forms.Label
        Me.lblDay9 = New System.Windows.Forms.Label
        Me.lblDay8 = New System.Windows.Forms.Label
        Me.lblDay21 = New System.Windows.Forms.Label
        Me.lblDay20 = New System.Windows.Forms.Label
        Me.lblDay19 = New System.Windows.Forms.Label
        Me.lblDay18 = New System.Windows.Forms.Label
        Me.lblDay17 = New System.Windows.Forms.Label
        Me.lblDay16 = New System.Windows.Forms.Label
        Me.lblDay15 = New System.Windows.Forms.Label
        Me.lblDay28 = New System.Windows.Forms.Label
        Me.lblDay27 = New System.Windows.Forms.Label
        Me.lblDay26 = New System.Windows.Forms.Label
        Me.lblDay25 = New System.Windows.Forms.Label
        Me.lblDay24 = New System.Windows.Forms.Label
        Me.lblDay23 = New System.Windows.Forms.Label
        Me.lblDay22 = New System.Windows.Forms.Label
        Me.lblDay35 = New System.Windows.Forms.Label
        Me.lblDay34 = New System.Windows.Forms.Label
        Me.lblDay33 = New System.Windows.Forms.Label
        Me.lblDay32 = New System.Windows.Forms.Label
        Me.lblDay31 = New System.Windows.Forms.Label
        Me.lblDay30 = New System.Windows.Forms.Label
        Me.lblDay29 = New System.Windows.Forms.Label
        Me.lblDay42 = New System.Windows.Forms.Label
        Me.lblDay41 = New System.Windows.Forms.Label
        Me.lblDay40 = New System.Windows.Forms.Label
        Me.lblDay39 = New System.Windows.Forms.Label
        Me.lblDay38 = New System.Windows.Forms.Label
        Me.lblDay37 = New System.Windows.Forms.Label
        Me.lblDay36 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lblDisplayMonth = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblDay1
        '
        Me.lblDay1.AllowDrop = True
        Me.lblDay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay1.Location = New System.Drawing.Point(2, 36)
        Me.lblDay1.Name = "lblDay1"
        Me.lblDay1.Size = New System.Drawing.Size(17, 14)
        Me.lblDay1.TabIndex = 0
        Me.lblDay1.Text = "01"
        Me.lblDay1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay2
        '
        Me.lblDay2.AllowDrop = True
        Me.lblDay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay2.Location = New System.Drawing.Point(18, 36)
        Me.lblDay2.Name = "lblDay2"
        Me.lblDay2.Size = New System.Drawing.Size(17, 14)
        Me.lblDay2.TabIndex = 1
        Me.lblDay2.Text = "01"
        Me.lblDay2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay3
        '
        Me.lblDay3.AllowDrop = True
        Me.lblDay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay3.Location = New System.Drawing.Point(34, 36)
        Me.lblDay3.Name = "lblDay3"
        Me.lblDay3.Size = New System.Drawing.Size(17, 14)
        Me.lblDay3.TabIndex = 2
        Me.lblDay3.Text = "01"
        Me.lblDay3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay4
        '
        Me.lblDay4.AllowDrop = True
        Me.lblDay4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay4.Location = New System.Drawing.Point(50, 36)
        Me.lblDay4.Name = "lblDay4"
        Me.lblDay4.Size = New System.Drawing.Size(17, 14)
        Me.lblDay4.TabIndex = 3
        Me.lblDay4.Text = "01"
        Me.lblDay4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay5
        '
        Me.lblDay5.AllowDrop = True
        Me.lblDay5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay5.Location = New System.Drawing.Point(66, 36)
        Me.lblDay5.Name = "lblDay5"
        Me.lblDay5.Size = New System.Drawing.Size(17, 14)
        Me.lblDay5.TabIndex = 4
        Me.lblDay5.Text = "01"
        Me.lblDay5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay6
        '
        Me.lblDay6.AllowDrop = True
        Me.lblDay6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay6.Location = New System.Drawing.Point(82, 36)
        Me.lblDay6.Name = "lblDay6"
        Me.lblDay6.Size = New System.Drawing.Size(17, 14)
        Me.lblDay6.TabIndex = 5
        Me.lblDay6.Text = "01"
        Me.lblDay6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay7
        '
        Me.lblDay7.AllowDrop = True
        Me.lblDay7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay7.Location = New System.Drawing.Point(98, 36)
        Me.lblDay7.Name = "lblDay7"
        Me.lblDay7.Size = New System.Drawing.Size(17, 14)
        Me.lblDay7.TabIndex = 6
        Me.lblDay7.Text = "01"
        Me.lblDay7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay14
        '
        Me.lblDay14.AllowDrop = True
        Me.lblDay14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay14.Location = New System.Drawing.Point(98, 49)
        Me.lblDay14.Name = "lblDay14"
        Me.lblDay14.Size = New System.Drawing.Size(17, 14)
        Me.lblDay14.TabIndex = 13
        Me.lblDay14.Text = "01"
        Me.lblDay14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay13
        '
        Me.lblDay13.AllowDrop = True
        Me.lblDay13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay13.Location = New System.Drawing.Point(82, 49)
        Me.lblDay13.Name = "lblDay13"
        Me.lblDay13.Size = New System.Drawing.Size(17, 14)
        Me.lblDay13.TabIndex = 12
        Me.lblDay13.Text = "01"
        Me.lblDay13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay12
        '
        Me.lblDay12.AllowDrop = True
        Me.lblDay12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay12.Location = New System.Drawing.Point(66, 49)
        Me.lblDay12.Name = "lblDay12"
        Me.lblDay12.Size = New System.Drawing.Size(17, 14)
        Me.lblDay12.TabIndex = 11
        Me.lblDay12.Text = "01"
        Me.lblDay12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay11
        '
        Me.lblDay11.AllowDrop = True
        Me.lblDay11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay11.Location = New System.Drawing.Point(50, 49)
        Me.lblDay11.Name = "lblDay11"
        Me.lblDay11.Size = New System.Drawing.Size(17, 14)
        Me.lblDay11.TabIndex = 10
        Me.lblDay11.Text = "01"
        Me.lblDay11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay10
        '
        Me.lblDay10.AllowDrop = True
        Me.lblDay10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay10.Location = New System.Drawing.Point(34, 49)
        Me.lblDay10.Name = "lblDay10"
        Me.lblDay10.Size = New System.Drawing.Size(17, 14)
        Me.lblDay10.TabIndex = 9
        Me.lblDay10.Text = "01"
        Me.lblDay10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay9
        '
        Me.lblDay9.AllowDrop = True
        Me.lblDay9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay9.Location = New System.Drawing.Point(18, 49)
        Me.lblDay9.Name = "lblDay9"
        Me.lblDay9.Size = New System.Drawing.Size(17, 14)
        Me.lblDay9.TabIndex = 8
        Me.lblDay9.Text = "01"
        Me.lblDay9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay8
        '
        Me.lblDay8.AllowDrop = True
        Me.lblDay8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay8.Location = New System.Drawing.Point(2, 49)
        Me.lblDay8.Name = "lblDay8"
        Me.lblDay8.Size = New System.Drawing.Size(17, 14)
        Me.lblDay8.TabIndex = 7
        Me.lblDay8.Text = "01"
        Me.lblDay8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay21
        '
        Me.lblDay21.AllowDrop = True
        Me.lblDay21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay21.Location = New System.Drawing.Point(98, 62)
        Me.lblDay21.Name = "lblDay21"
        Me.lblDay21.Size = New System.Drawing.Size(17, 14)
        Me.lblDay21.TabIndex = 20
        Me.lblDay21.Text = "01"
        Me.lblDay21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay20
        '
        Me.lblDay20.AllowDrop = True
        Me.lblDay20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay20.Location = New System.Drawing.Point(82, 62)
        Me.lblDay20.Name = "lblDay20"
        Me.lblDay20.Size = New System.Drawing.Size(17, 14)
        Me.lblDay20.TabIndex = 19
        Me.lblDay20.Text = "01"
        Me.lblDay20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay19
        '
        Me.lblDay19.AllowDrop = True
        Me.lblDay19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay19.Location = New System.Drawing.Point(66, 62)
        Me.lblDay19.Name = "lblDay19"
        Me.lblDay19.Size = New System.Drawing.Size(17, 14)
        Me.lblDay19.TabIndex = 18
        Me.lblDay19.Text = "01"
        Me.lblDay19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay18
        '
        Me.lblDay18.AllowDrop = True
        Me.lblDay18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay18.Location = New System.Drawing.Point(50, 62)
        Me.lblDay18.Name = "lblDay18"
        Me.lblDay18.Size = New System.Drawing.Size(17, 14)
        Me.lblDay18.TabIndex = 17
        Me.lblDay18.Text = "01"
        Me.lblDay18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay17
        '
        Me.lblDay17.AllowDrop = True
        Me.lblDay17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay17.Location = New System.Drawing.Point(34, 62)
        Me.lblDay17.Name = "lblDay17"
        Me.lblDay17.Size = New System.Drawing.Size(17, 14)
        Me.lblDay17.TabIndex = 16
        Me.lblDay17.Text = "01"
        Me.lblDay17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay16
        '
        Me.lblDay16.AllowDrop = True
        Me.lblDay16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay16.Location = New System.Drawing.Point(18, 62)
        Me.lblDay16.Name = "lblDay16"
        Me.lblDay16.Size = New System.Drawing.Size(17, 14)
        Me.lblDay16.TabIndex = 15
        Me.lblDay16.Text = "01"
        Me.lblDay16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay15
        '
        Me.lblDay15.AllowDrop = True
        Me.lblDay15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay15.Location = New System.Drawing.Point(2, 62)
        Me.lblDay15.Name = "lblDay15"
        Me.lblDay15.Size = New System.Drawing.Size(17, 14)
        Me.lblDay15.TabIndex = 14
        Me.lblDay15.Text = "01"
        Me.lblDay15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay28
        '
        Me.lblDay28.AllowDrop = True
        Me.lblDay28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay28.Location = New System.Drawing.Point(98, 75)
        Me.lblDay28.Name = "lblDay28"
        Me.lblDay28.Size = New System.Drawing.Size(17, 14)
        Me.lblDay28.TabIndex = 27
        Me.lblDay28.Text = "01"
        Me.lblDay28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay27
        '
        Me.lblDay27.AllowDrop = True
        Me.lblDay27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay27.Location = New System.Drawing.Point(82, 75)
        Me.lblDay27.Name = "lblDay27"
        Me.lblDay27.Size = New System.Drawing.Size(17, 14)
        Me.lblDay27.TabIndex = 26
        Me.lblDay27.Text = "01"
        Me.lblDay27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay26
        '
        Me.lblDay26.AllowDrop = True
        Me.lblDay26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay26.Location = New System.Drawing.Point(66, 75)
        Me.lblDay26.Name = "lblDay26"
        Me.lblDay26.Size = New System.Drawing.Size(17, 14)
        Me.lblDay26.TabIndex = 25
        Me.lblDay26.Text = "01"
        Me.lblDay26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay25
        '
        Me.lblDay25.AllowDrop = True
        Me.lblDay25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay25.Location = New System.Drawing.Point(50, 75)
        Me.lblDay25.Name = "lblDay25"
        Me.lblDay25.Size = New System.Drawing.Size(17, 14)
        Me.lblDay25.TabIndex = 24
        Me.lblDay25.Text = "01"
        Me.lblDay25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay24
        '
        Me.lblDay24.AllowDrop = True
        Me.lblDay24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay24.Location = New System.Drawing.Point(34, 75)
        Me.lblDay24.Name = "lblDay24"
        Me.lblDay24.Size = New System.Drawing.Size(17, 14)
        Me.lblDay24.TabIndex = 23
        Me.lblDay24.Text = "01"
        Me.lblDay24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay23
        '
        Me.lblDay23.AllowDrop = True
        Me.lblDay23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay23.Location = New System.Drawing.Point(18, 75)
        Me.lblDay23.Name = "lblDay23"
        Me.lblDay23.Size = New System.Drawing.Size(17, 14)
        Me.lblDay23.TabIndex = 22
        Me.lblDay23.Text = "01"
        Me.lblDay23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay22
        '
        Me.lblDay22.AllowDrop = True
        Me.lblDay22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay22.Location = New System.Drawing.Point(2, 75)
        Me.lblDay22.Name = "lblDay22"
        Me.lblDay22.Size = New System.Drawing.Size(17, 14)
        Me.lblDay22.TabIndex = 21
        Me.lblDay22.Text = "01"
        Me.lblDay22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay35
        '
        Me.lblDay35.AllowDrop = True
        Me.lblDay35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay35.Location = New System.Drawing.Point(98, 88)
        Me.lblDay35.Name = "lblDay35"
        Me.lblDay35.Size = New System.Drawing.Size(17, 14)
        Me.lblDay35.TabIndex = 34
        Me.lblDay35.Text = "01"
        Me.lblDay35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay34
        '
        Me.lblDay34.AllowDrop = True
        Me.lblDay34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay34.Location = New System.Drawing.Point(82, 88)
        Me.lblDay34.Name = "lblDay34"
        Me.lblDay34.Size = New System.Drawing.Size(17, 14)
        Me.lblDay34.TabIndex = 33
        Me.lblDay34.Text = "01"
        Me.lblDay34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay33
        '
        Me.lblDay33.AllowDrop = True
        Me.lblDay33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay33.Location = New System.Drawing.Point(66, 88)
        Me.lblDay33.Name = "lblDay33"
        Me.lblDay33.Size = New System.Drawing.Size(17, 14)
        Me.lblDay33.TabIndex = 32
        Me.lblDay33.Text = "01"
        Me.lblDay33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay32
        '
        Me.lblDay32.AllowDrop = True
        Me.lblDay32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay32.Location = New System.Drawing.Point(50, 88)
        Me.lblDay32.Name = "lblDay32"
        Me.lblDay32.Size = New System.Drawing.Size(17, 14)
        Me.lblDay32.TabIndex = 31
        Me.lblDay32.Text = "01"
        Me.lblDay32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay31
        '
        Me.lblDay31.AllowDrop = True
        Me.lblDay31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay31.Location = New System.Drawing.Point(34, 88)
        Me.lblDay31.Name = "lblDay31"
        Me.lblDay31.Size = New System.Drawing.Size(17, 14)
        Me.lblDay31.TabIndex = 30
        Me.lblDay31.Text = "01"
        Me.lblDay31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay30
        '
        Me.lblDay30.AllowDrop = True
        Me.lblDay30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay30.Location = New System.Drawing.Point(18, 88)
        Me.lblDay30.Name = "lblDay30"
        Me.lblDay30.Size = New System.Drawing.Size(17, 14)
        Me.lblDay30.TabIndex = 29
        Me.lblDay30.Text = "01"
        Me.lblDay30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay29
        '
        Me.lblDay29.AllowDrop = True
        Me.lblDay29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay29.Location = New System.Drawing.Point(2, 88)
        Me.lblDay29.Name = "lblDay29"
        Me.lblDay29.Size = New System.Drawing.Size(17, 14)
        Me.lblDay29.TabIndex = 28
        Me.lblDay29.Text = "01"
        Me.lblDay29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay42
        '
        Me.lblDay42.AllowDrop = True
        Me.lblDay42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay42.Location = New System.Drawing.Point(98, 101)
        Me.lblDay42.Name = "lblDay42"
        Me.lblDay42.Size = New System.Drawing.Size(17, 14)
        Me.lblDay42.TabIndex = 41
        Me.lblDay42.Text = "01"
        Me.lblDay42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay41
        '
        Me.lblDay41.AllowDrop = True
        Me.lblDay41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay41.Location = New System.Drawing.Point(82, 101)
        Me.lblDay41.Name = "lblDay41"
        Me.lblDay41.Size = New System.Drawing.Size(17, 14)
        Me.lblDay41.TabIndex = 40
        Me.lblDay41.Text = "01"
        Me.lblDay41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay40
        '
        Me.lblDay40.AllowDrop = True
        Me.lblDay40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay40.Location = New System.Drawing.Point(66, 101)
        Me.lblDay40.Name = "lblDay40"
        Me.lblDay40.Size = New System.Drawing.Size(17, 14)
        Me.lblDay40.TabIndex = 39
        Me.lblDay40.Text = "01"
        Me.lblDay40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay39
        '
        Me.lblDay39.AllowDrop = True
        Me.lblDay39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay39.Location = New System.Drawing.Point(50, 101)
        Me.lblDay39.Name = "lblDay39"
        Me.lblDay39.Size = New System.Drawing.Size(17, 14)
        Me.lblDay39.TabIndex = 38
        Me.lblDay39.Text = "01"
        Me.lblDay39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay38
        '
        Me.lblDay38.AllowDrop = True
        Me.lblDay38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay38.Location = New System.Drawing.Point(34, 101)
        Me.lblDay38.Name = "lblDay38"
        Me.lblDay38.Size = New System.Drawing.Size(17, 14)
        Me.lblDay38.TabIndex = 37
        Me.lblDay38.Text = "01"
        Me.lblDay38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay37
        '
        Me.lblDay37.AllowDrop = True
        Me.lblDay37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay37.Location = New System.Drawing.Point(18, 101)
        Me.lblDay37.Name = "lblDay37"
        Me.lblDay37.Size = New System.Drawing.Size(17, 14)
        Me.lblDay37.TabIndex = 36
        Me.lblDay37.Text = "01"
        Me.lblDay37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay36
        '
        Me.lblDay36.AllowDrop = True
        Me.lblDay36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDay36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDay36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay36.Location = New System.Drawing.Point(2, 101)
        Me.lblDay36.Name = "lblDay36"
        Me.lblDay36.Size = New System.Drawing.Size(17, 14)
        Me.lblDay36.TabIndex = 35
        Me.lblDay36.Text = "01"
        Me.lblDay36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label43.Location = New System.Drawing.Point(98, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(17, 14)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "S"
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label44.Location = New System.Drawing.Point(82, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(17, 14)
        Me.Label44.TabIndex = 47
        Me.Label44.Text = "F"
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label45.Location = New System.Drawing.Point(66, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(17, 14)
        Me.Label45.TabIndex = 46
        Me.Label45.Text = "T"
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label46.Location = New System.Drawing.Point(50, 20)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(17, 14)
        Me.Label46.TabIndex = 45
        Me.Label46.Text = "W"
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label47.Location = New System.Drawing.Point(34, 20)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(17, 14)
        Me.Label47.TabIndex = 44
        Me.Label47.Text = "T"
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label48.Location = New System.Drawing.Point(18, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(17, 14)
        Me.Label48.TabIndex = 43
        Me.Label48.Text = "M"
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label49.Location = New System.Drawing.Point(2, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(17, 14)
        Me.Label49.TabIndex = 42
        Me.Label49.Text = "S"
        '
        'lblDisplayMonth
        '
        Me.lblDisplayMonth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisplayMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayMonth.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblDisplayMonth.Location = New System.Drawing.Point(0, 0)
        Me.lblDisplayMonth.Name = "lblDisplayMonth"
        Me.lblDisplayMonth.Size = New System.Drawing.Size(116, 16)
        Me.lblDisplayMonth.TabIndex = 49
        Me.lblDisplayMonth.Text = "December"
        Me.lblDisplayMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MonthDays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Controls.Add(Me.lblDisplayMonth)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.lblDay42)
        Me.Controls.Add(Me.lblDay41)
        Me.Controls.Add(Me.lblDay40)
        Me.Controls.Add(Me.lblDay39)
        Me.Controls.Add(Me.lblDay38)
        Me.Controls.Add(Me.lblDay37)
        Me.Controls.Add(Me.lblDay36)
        Me.Controls.Add(Me.lblDay35)
        Me.Controls.Add(Me.lblDay34)
        Me.Controls.Add(Me.lblDay33)
        Me.Controls.Add(Me.lblDay32)
        Me.Controls.Add(Me.lblDay31)
        Me.Controls.Add(Me.lblDay30)
        Me.Controls.Add(Me.lblDay29)
        Me.Controls.Add(Me.lblDay28)
        Me.Controls.Add(Me.lblDay27)
        Me.Controls.Add(Me.lblDay26)
        Me.Controls.Add(Me.lblDay25)
        Me.Controls.Add(Me.lblDay24)
        Me.Controls.Add(Me.lblDay23)
        Me.Controls.Add(Me.lblDay22)
        Me.Controls.Add(Me.lblDay21)
        Me.Controls.Add(Me.lblDay20)
        Me.Controls.Add(Me.lblDay19)
        Me.Controls.Add(Me.lblDay18)
        Me.Controls.Add(Me.lblDay17)
        Me.Controls.Add(Me.lblDay16)
        Me.Controls.Add(Me.lblDay15)
        Me.Controls.Add(Me.lblDay14)
        Me.Controls.Add(Me.lblDay13)
        Me.Controls.Add(Me.lblDay12)
        Me.Controls.Add(Me.lblDay11)
        Me.Controls.Add(Me.lblDay10)
        Me.Controls.Add(Me.lblDay9)
        Me.Controls.Add(Me.lblDay8)
        Me.Controls.Add(Me.lblDay7)
        Me.Controls.Add(Me.lblDay6)
        Me.Controls.Add(Me.lblDay5)
        Me.Controls.Add(Me.lblDay4)
        Me.Controls.Add(Me.lblDay3)
        Me.Controls.Add(Me.lblDay2)
        Me.Controls.Add(Me.lblDay1)
        Me.Name = "MonthDays"
        Me.Size = New System.Drawing.Size(117, 120)
        Me.ResumeLayout(False)

    End Sub
End Class
