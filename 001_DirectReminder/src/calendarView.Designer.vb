<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class calendarView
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
        Me.navTable = New System.Windows.Forms.TableLayoutPanel
        Me.cmdPreviousYear = New System.Windows.Forms.Button
        Me.cmdPreviousMonth = New System.Windows.Forms.Button
        Me.lblMonth = New System.Windows.Forms.Label
        Me.cmdNextMonth = New System.Windows.Forms.Button
        Me.cmdNextYear = New System.Windows.Forms.Button
        Me.daysTable = New System.Windows.Forms.TableLayoutPanel
        Me.lblSunday = New System.Windows.Forms.Label
        Me.lblMonday = New System.Windows.Forms.Label
        Me.lblTuesday = New System.Windows.Forms.Label
        Me.lblWednesday = New System.Windows.Forms.Label
        Me.lblThursday = New System.Windows.Forms.Label
        Me.lblFriday = New System.Windows.Forms.Label
        Me.lblSaturday = New System.Windows.Forms.Label
        Me.CalendarDay1 = New DirectReminder.calendarDay
        Me.CalendarDay2 = New DirectReminder.calendarDay
        Me.CalendarDay3 = New DirectReminder.calendarDay
        Me.CalendarDay4 = New DirectReminder.calendarDay
        Me.CalendarDay5 = New DirectReminder.calendarDay
        Me.CalendarDay6 = New DirectReminder.calendarDay
        Me.CalendarDay7 = New DirectReminder.calendarDay
        Me.CalendarDay8 = New DirectReminder.calendarDay
        Me.CalendarDay9 = New DirectReminder.calendarDay
        Me.CalendarDay10 = New DirectReminder.calendarDay
        Me.CalendarDay11 = New DirectReminder.calendarDay
        Me.CalendarDay12 = New DirectReminder.calendarDay
        Me.CalendarDay13 = New DirectReminder.calendarDay
        Me.CalendarDay14 = New DirectReminder.calendarDay
        Me.CalendarDay15 = New DirectReminder.calendarDay
        Me.CalendarDay16 = New DirectReminder.calendarDay
        Me.CalendarDay17 = New DirectReminder.calendarDay
        Me.CalendarDay18 = New DirectReminder.calendarDay
        Me.CalendarDay19 = New DirectReminder.calendarDay
        Me.CalendarDay20 = New DirectReminder.calendarDay
        Me.CalendarDay21 = New DirectReminder.calendarDay
        Me.CalendarDay22 = New DirectReminder.calendarDay
        Me.CalendarDay23 = New DirectReminder.calendarDay
        Me.CalendarDay24 = New DirectReminder.calendarDay
        Me.CalendarDay25 = New DirectReminder.calendarDay
        Me.CalendarDay26 = New DirectReminder.calendarDay
        Me.CalendarDay27 = New DirectReminder.calendarDay
        Me.CalendarDay28 = New DirectReminder.calendarDay
        Me.CalendarDay29 = New DirectReminder.calendarDay
        Me.CalendarDay30 = New DirectReminder.calendarDay
        Me.CalendarDay31 = New DirectReminder.calendarDay
        Me.CalendarDay32 = New DirectReminder.calendarDay
        Me.CalendarDay33 = New DirectReminder.calendarDay
        Me.CalendarDay34 = New DirectReminder.calendarDay
        Me.CalendarDay35 = New DirectReminder.calendarDay
        Me.CalendarDay36 = New DirectReminder.calendarDay
        Me.CalendarDay37 = New DirectReminder.calendarDay
        Me.CalendarDay38 = New DirectReminder.calendarDay
        Me.CalendarDay39 = New DirectReminder.calendarDay
        Me.CalendarDay40 = New DirectReminder.calendarDay
        Me.CalendarDay41 = New DirectReminder.calendarDay
        Me.CalendarDay42 = New DirectReminder.calendarDay
        Me.navTable.SuspendLayout()
        Me.daysTable.SuspendLayout()
        Me.SuspendLayout()
        '
        'navTable
        '
        Me.navTable.ColumnCount = 5
        Me.navTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.navTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.navTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.navTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.navTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.navTable.Controls.Add(Me.cmdPreviousYear, 0, 0)
        Me.navTable.Controls.Add(Me.cmdPreviousMonth, 1, 0)
        Me.navTable.Controls.Add(Me.lblMonth, 2, 0)
        Me.navTable.Controls.Add(Me.cmdNextMonth, 3, 0)
        Me.navTable.Controls.Add(Me.cmdNextYear, 4, 0)
        Me.navTable.Dock = System.Windows.Forms.DockStyle.Top
        Me.navTable.Location = New System.Drawing.Point(0, 0)
        Me.navTable.Name = "navTable"
        Me.navTable.RowCount = 1
        Me.navTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.navTable.Size = New System.Drawing.Size(786, 30)
        Me.navTable.TabIndex = 0
        '
        'cmdPreviousYear
        '
        Me.cmdPreviousYear.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdPreviousYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdPreviousYear.Location = New System.Drawing.Point(3, 3)
        Me.cmdPreviousYear.Name = "cmdPreviousYear"
        Me.cmdPreviousYear.Size = New System.Drawing.Size(114, 24)
        Me.cmdPreviousYear.TabIndex = 0
        Me.cmdPreviousYear.Text = "Previous Year"
        Me.cmdPreviousYear.UseVisualStyleBackColor = False
        '
        'cmdPreviousMonth
        '
        Me.cmdPreviousMonth.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdPreviousMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdPreviousMonth.Location = New System.Drawing.Point(123, 3)
        Me.cmdPreviousMonth.Name = "cmdPreviousMonth"
        Me.cmdPreviousMonth.Size = New System.Drawing.Size(114, 24)
        Me.cmdPreviousMonth.TabIndex = 1
        Me.cmdPreviousMonth.Text = "Previous Month"
        Me.cmdPreviousMonth.UseVisualStyleBackColor = False
        '
        'lblMonth
        '
        Me.lblMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblMonth.Location = New System.Drawing.Point(243, 0)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(300, 30)
        Me.lblMonth.TabIndex = 4
        Me.lblMonth.Text = "December"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdNextMonth
        '
        Me.cmdNextMonth.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdNextMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdNextMonth.Location = New System.Drawing.Point(546, 3)
        Me.cmdNextMonth.Name = "cmdNextMonth"
        Me.cmdNextMonth.Size = New System.Drawing.Size(114, 24)
        Me.cmdNextMonth.TabIndex = 2
        Me.cmdNextMonth.Text = "Next Month"
        Me.cmdNextMonth.UseVisualStyleBackColor = False
        '
        'cmdNextYear
        '
        Me.cmdNextYear.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.cmdNextYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdNextYear.Location = New System.Drawing.Point(666, 3)
        Me.cmdNextYear.Name = "cmdNextYear"
        Me.cmdNextYear.Size = New System.Drawing.Size(114, 24)
        Me.cmdNextYear.TabIndex = 3
        Me.cmdNextYear.Text = "next Year"
        Me.cmdNextYear.UseVisualStyleBackColor = False
        '
        'daysTable
        '
        Me.daysTable.ColumnCount = 7
        Me.daysTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.daysTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.daysTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.daysTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.daysTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.daysTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.daysTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.daysTable.Controls.Add(Me.lblSunday, 0, 0)
        Me.daysTable.Controls.Add(Me.lblMonday, 1, 0)
        Me.daysTable.Controls.Add(Me.lblTuesday, 2, 0)
        Me.daysTable.Controls.Add(Me.lblWednesday, 3, 0)
        Me.daysTable.Controls.Add(Me.lblThursday, 4, 0)
        Me.daysTable.Controls.Add(Me.lblFriday, 5, 0)
        Me.daysTable.Controls.Add(Me.lblSaturday, 6, 0)
        Me.daysTable.Controls.Add(Me.CalendarDay1, 0, 1)
        Me.daysTable.Controls.Add(Me.CalendarDay2, 1, 1)
        Me.daysTable.Controls.Add(Me.CalendarDay3, 2, 1)
        Me.daysTable.Controls.Add(Me.CalendarDay4, 3, 1)
        Me.daysTable.Controls.Add(Me.CalendarDay5, 4, 1)
        Me.daysTable.Controls.Add(Me.CalendarDay6, 5, 1)
        Me.daysTable.Controls.Add(Me.CalendarDay7, 6, 1)
        Me.daysTable.Controls.Add(Me.CalendarDay8, 0, 2)
        Me.daysTable.Controls.Add(Me.CalendarDay9, 1, 2)
        Me.daysTable.Controls.Add(Me.CalendarDay10, 2, 2)
        Me.daysTable.Controls.Add(Me.CalendarDay11, 3, 2)
        Me.daysTable.Controls.Add(Me.CalendarDay12, 4, 2)
        Me.daysTable.Controls.Add(Me.CalendarDay13, 5, 2)
        Me.daysTable.Controls.Add(Me.CalendarDay14, 6, 2)
        Me.daysTable.Controls.Add(Me.CalendarDay15, 0, 3)
        Me.daysTable.Controls.Add(Me.CalendarDay16, 1, 3)
        Me.daysTable.Controls.Add(Me.CalendarDay17, 2, 3)
        Me.daysTable.Controls.Add(Me.CalendarDay18, 3, 3)
        Me.daysTable.Controls.Add(Me.CalendarDay19, 4, 3)
        Me.daysTable.Controls.Add(Me.CalendarDay20, 5, 3)
        Me.daysTable.Controls.Add(Me.CalendarDay21, 6, 3)
        Me.daysTable.Controls.Add(Me.CalendarDay22, 0, 4)
        Me.daysTable.Controls.Add(Me.CalendarDay23, 1, 4)
        Me.daysTable.Controls.Add(Me.CalendarDay24, 2, 4)
        Me.daysTable.Controls.Add(Me.CalendarDay25, 3, 4)
        Me.daysTable.Controls.Add(Me.CalendarDay26, 4, 4)
        Me.daysTable.Controls.Add(Me.CalendarDay27, 5, 4)
        Me.daysTable.Controls.Add(Me.CalendarDay28, 6, 4)
        Me.daysTable.Controls.Add(Me.CalendarDay29, 0, 5)
        Me.daysTable.Controls.Add(Me.CalendarDay30, 1, 5)
        Me.daysTable.Controls.Add(Me.CalendarDay31, 2, 5)
        Me.daysTable.Controls.Add(Me.CalendarDay32, 3, 5)
        Me.daysTable.Controls.Add(Me.CalendarDay33, 4, 5)
        Me.daysTable.Controls.Add(Me.CalendarDay34, 5, 5)
        Me.daysTable.Controls.Add(Me.CalendarDay35, 6, 5)
        Me.daysTable.Controls.Add(Me.CalendarDay36, 0, 6)
        Me.daysTable.Controls.Add(Me.CalendarDay37, 1, 6)
        Me.daysTable.Controls.Add(Me.CalendarDay38, 2, 6)
        Me.daysTable.Controls.Add(Me.CalendarDay39, 3, 6)
        Me.daysTable.Controls.Add(Me.CalendarDay40, 4, 6)
        Me.daysTable.Controls.Add(Me.CalendarDay41, 5, 6)
        Me.daysTable.Controls.Add(Me.CalendarDay42, 6, 6)
        Me.daysTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.daysTable.Location = New System.Drawing.Point(0, 30)
        Me.daysTable.Name = "daysTable"
        Me.daysTable.RowCount = 7
        Me.daysTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.daysTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.daysTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.daysTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.daysTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.daysTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.daysTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.daysTable.Size = New System.Drawing.Size(786, 523)
        Me.daysTable.TabIndex = 1
        '
        'lblSunday
        '
        Me.lblSunday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSunday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSunday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSunday.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSunday.Location = New System.Drawing.Point(1, 0)
        Me.lblSunday.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblSunday.Name = "lblSunday"
        Me.lblSunday.Size = New System.Drawing.Size(110, 20)
        Me.lblSunday.TabIndex = 0
        Me.lblSunday.Text = "Sunday"
        Me.lblSunday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMonday
        '
        Me.lblMonday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMonday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMonday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonday.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblMonday.Location = New System.Drawing.Point(113, 0)
        Me.lblMonday.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblMonday.Name = "lblMonday"
        Me.lblMonday.Size = New System.Drawing.Size(110, 20)
        Me.lblMonday.TabIndex = 1
        Me.lblMonday.Text = "Monday"
        Me.lblMonday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTuesday
        '
        Me.lblTuesday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTuesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTuesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuesday.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTuesday.Location = New System.Drawing.Point(225, 0)
        Me.lblTuesday.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblTuesday.Name = "lblTuesday"
        Me.lblTuesday.Size = New System.Drawing.Size(110, 20)
        Me.lblTuesday.TabIndex = 2
        Me.lblTuesday.Text = "Tuesday"
        Me.lblTuesday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWednesday
        '
        Me.lblWednesday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWednesday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWednesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWednesday.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblWednesday.Location = New System.Drawing.Point(337, 0)
        Me.lblWednesday.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblWednesday.Name = "lblWednesday"
        Me.lblWednesday.Size = New System.Drawing.Size(110, 20)
        Me.lblWednesday.TabIndex = 3
        Me.lblWednesday.Text = "Wednesday"
        Me.lblWednesday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThursday
        '
        Me.lblThursday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThursday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblThursday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThursday.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblThursday.Location = New System.Drawing.Point(449, 0)
        Me.lblThursday.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblThursday.Name = "lblThursday"
        Me.lblThursday.Size = New System.Drawing.Size(110, 20)
        Me.lblThursday.TabIndex = 4
        Me.lblThursday.Text = "Thursday"
        Me.lblThursday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFriday
        '
        Me.lblFriday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFriday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFriday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFriday.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblFriday.Location = New System.Drawing.Point(561, 0)
        Me.lblFriday.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblFriday.Name = "lblFriday"
        Me.lblFriday.Size = New System.Drawing.Size(110, 20)
        Me.lblFriday.TabIndex = 5
        Me.lblFriday.Text = "Friday"
        Me.lblFriday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSaturday
        '
        Me.lblSaturday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSaturday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSaturday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaturday.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSaturday.Location = New System.Drawing.Point(673, 0)
        Me.lblSaturday.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblSaturday.Name = "lblSaturday"
        Me.lblSaturday.Size = New System.Drawing.Size(110, 20)
        Me.lblSaturday.TabIndex = 6
        Me.lblSaturday.Text = "Saturday"
        Me.lblSaturday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalendarDay1
        '
        Me.CalendarDay1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay1.Location = New System.Drawing.Point(1, 21)
        Me.CalendarDay1.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay1.Name = "CalendarDay1"
        Me.CalendarDay1.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay1.TabIndex = 7
        '
        'CalendarDay2
        '
        Me.CalendarDay2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay2.Location = New System.Drawing.Point(113, 21)
        Me.CalendarDay2.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay2.Name = "CalendarDay2"
        Me.CalendarDay2.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay2.TabIndex = 8
        '
        'CalendarDay3
        '
        Me.CalendarDay3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay3.Location = New System.Drawing.Point(225, 21)
        Me.CalendarDay3.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay3.Name = "CalendarDay3"
        Me.CalendarDay3.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay3.TabIndex = 9
        '
        'CalendarDay4
        '
        Me.CalendarDay4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay4.Location = New System.Drawing.Point(337, 21)
        Me.CalendarDay4.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay4.Name = "CalendarDay4"
        Me.CalendarDay4.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay4.TabIndex = 10
        '
        'CalendarDay5
        '
        Me.CalendarDay5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay5.Location = New System.Drawing.Point(449, 21)
        Me.CalendarDay5.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay5.Name = "CalendarDay5"
        Me.CalendarDay5.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay5.TabIndex = 11
        '
        'CalendarDay6
        '
        Me.CalendarDay6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay6.Location = New System.Drawing.Point(561, 21)
        Me.CalendarDay6.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay6.Name = "CalendarDay6"
        Me.CalendarDay6.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay6.TabIndex = 12
        '
        'CalendarDay7
        '
        Me.CalendarDay7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay7.Location = New System.Drawing.Point(673, 21)
        Me.CalendarDay7.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay7.Name = "CalendarDay7"
        Me.CalendarDay7.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay7.TabIndex = 13
        '
        'CalendarDay8
        '
        Me.CalendarDay8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay8.Location = New System.Drawing.Point(1, 105)
        Me.CalendarDay8.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay8.Name = "CalendarDay8"
        Me.CalendarDay8.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay8.TabIndex = 14
        '
        'CalendarDay9
        '
        Me.CalendarDay9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay9.Location = New System.Drawing.Point(113, 105)
        Me.CalendarDay9.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay9.Name = "CalendarDay9"
        Me.CalendarDay9.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay9.TabIndex = 15
        '
        'CalendarDay10
        '
        Me.CalendarDay10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay10.Location = New System.Drawing.Point(225, 105)
        Me.CalendarDay10.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay10.Name = "CalendarDay10"
        Me.CalendarDay10.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay10.TabIndex = 16
        '
        'CalendarDay11
        '
        Me.CalendarDay11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay11.Location = New System.Drawing.Point(337, 105)
        Me.CalendarDay11.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay11.Name = "CalendarDay11"
        Me.CalendarDay11.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay11.TabIndex = 17
        '
        'CalendarDay12
        '
        Me.CalendarDay12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay12.Location = New System.Drawing.Point(449, 105)
        Me.CalendarDay12.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay12.Name = "CalendarDay12"
        Me.CalendarDay12.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay12.TabIndex = 18
        '
        'CalendarDay13
        '
        Me.CalendarDay13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay13.Location = New System.Drawing.Point(561, 105)
        Me.CalendarDay13.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay13.Name = "CalendarDay13"
        Me.CalendarDay13.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay13.TabIndex = 19
        '
        'CalendarDay14
        '
        Me.CalendarDay14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay14.Location = New System.Drawing.Point(673, 105)
        Me.CalendarDay14.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay14.Name = "CalendarDay14"
        Me.CalendarDay14.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay14.TabIndex = 20
        '
        'CalendarDay15
        '
        Me.CalendarDay15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay15.Location = New System.Drawing.Point(1, 189)
        Me.CalendarDay15.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay15.Name = "CalendarDay15"
        Me.CalendarDay15.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay15.TabIndex = 21
        '
        'CalendarDay16
        '
        Me.CalendarDay16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay16.Location = New System.Drawing.Point(113, 189)
        Me.CalendarDay16.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay16.Name = "CalendarDay16"
        Me.CalendarDay16.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay16.TabIndex = 22
        '
        'CalendarDay17
        '
        Me.CalendarDay17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay17.Location = New System.Drawing.Point(225, 189)
        Me.CalendarDay17.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay17.Name = "CalendarDay17"
        Me.CalendarDay17.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay17.TabIndex = 23
        '
        'CalendarDay18
        '
        Me.CalendarDay18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay18.Location = New System.Drawing.Point(337, 189)
        Me.CalendarDay18.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay18.Name = "CalendarDay18"
        Me.CalendarDay18.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay18.TabIndex = 24
        '
        'CalendarDay19
        '
        Me.CalendarDay19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay19.Location = New System.Drawing.Point(449, 189)
        Me.CalendarDay19.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay19.Name = "CalendarDay19"
        Me.CalendarDay19.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay19.TabIndex = 25
        '
        'CalendarDay20
        '
        Me.CalendarDay20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay20.Location = New System.Drawing.Point(561, 189)
        Me.CalendarDay20.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay20.Name = "CalendarDay20"
        Me.CalendarDay20.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay20.TabIndex = 26
        '
        'CalendarDay21
        '
        Me.CalendarDay21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay21.Location = New System.Drawing.Point(673, 189)
        Me.CalendarDay21.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay21.Name = "CalendarDay21"
        Me.CalendarDay21.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay21.TabIndex = 27
        '
        'CalendarDay22
        '
        Me.CalendarDay22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay22.Location = New System.Drawing.Point(1, 273)
        Me.CalendarDay22.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay22.Name = "CalendarDay22"
        Me.CalendarDay22.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay22.TabIndex = 28
        '
        'CalendarDay23
        '
        Me.CalendarDay23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay23.Location = New System.Drawing.Point(113, 273)
        Me.CalendarDay23.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay23.Name = "CalendarDay23"
        Me.CalendarDay23.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay23.TabIndex = 29
        '
        'CalendarDay24
        '
        Me.CalendarDay24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay24.Location = New System.Drawing.Point(225, 273)
        Me.CalendarDay24.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay24.Name = "CalendarDay24"
        Me.CalendarDay24.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay24.TabIndex = 30
        '
        'CalendarDay25
        '
        Me.CalendarDay25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay25.Location = New System.Drawing.Point(337, 273)
        Me.CalendarDay25.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay25.Name = "CalendarDay25"
        Me.CalendarDay25.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay25.TabIndex = 31
        '
        'CalendarDay26
        '
        Me.CalendarDay26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay26.Location = New System.Drawing.Point(449, 273)
        Me.CalendarDay26.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay26.Name = "CalendarDay26"
        Me.CalendarDay26.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay26.TabIndex = 32
        '
        'CalendarDay27
        '
        Me.CalendarDay27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay27.Location = New System.Drawing.Point(561, 273)
        Me.CalendarDay27.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay27.Name = "CalendarDay27"
        Me.CalendarDay27.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay27.TabIndex = 33
        '
        'CalendarDay28
        '
        Me.CalendarDay28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay28.Location = New System.Drawing.Point(673, 273)
        Me.CalendarDay28.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay28.Name = "CalendarDay28"
        Me.CalendarDay28.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay28.TabIndex = 34
        '
        'CalendarDay29
        '
        Me.CalendarDay29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay29.Location = New System.Drawing.Point(1, 357)
        Me.CalendarDay29.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay29.Name = "CalendarDay29"
        Me.CalendarDay29.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay29.TabIndex = 35
        '
        'CalendarDay30
        '
        Me.CalendarDay30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay30.Location = New System.Drawing.Point(113, 357)
        Me.CalendarDay30.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay30.Name = "CalendarDay30"
        Me.CalendarDay30.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay30.TabIndex = 36
        '
        'CalendarDay31
        '
        Me.CalendarDay31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay31.Location = New System.Drawing.Point(225, 357)
        Me.CalendarDay31.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay31.Name = "CalendarDay31"
        Me.CalendarDay31.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay31.TabIndex = 37
        '
        'CalendarDay32
        '
        Me.CalendarDay32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay32.Location = New System.Drawing.Point(337, 357)
        Me.CalendarDay32.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay32.Name = "CalendarDay32"
        Me.CalendarDay32.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay32.TabIndex = 38
        '
        'CalendarDay33
        '
        Me.CalendarDay33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay33.Location = New System.Drawing.Point(449, 357)
        Me.CalendarDay33.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay33.Name = "CalendarDay33"
        Me.CalendarDay33.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay33.TabIndex = 39
        '
        'CalendarDay34
        '
        Me.CalendarDay34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay34.Location = New System.Drawing.Point(561, 357)
        Me.CalendarDay34.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay34.Name = "CalendarDay34"
        Me.CalendarDay34.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay34.TabIndex = 40
        '
        'CalendarDay35
        '
        Me.CalendarDay35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay35.Location = New System.Drawing.Point(673, 357)
        Me.CalendarDay35.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay35.Name = "CalendarDay35"
        Me.CalendarDay35.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay35.TabIndex = 41
        '
        'CalendarDay36
        '
        Me.CalendarDay36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay36.Location = New System.Drawing.Point(1, 441)
        Me.CalendarDay36.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay36.Name = "CalendarDay36"
        Me.CalendarDay36.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay36.TabIndex = 42
        '
        'CalendarDay37
        '
        Me.CalendarDay37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay37.Location = New System.Drawing.Point(113, 441)
        Me.CalendarDay37.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay37.Name = "CalendarDay37"
        Me.CalendarDay37.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay37.TabIndex = 43
        '
        'CalendarDay38
        '
        Me.CalendarDay38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay38.Location = New System.Drawing.Point(225, 441)
        Me.CalendarDay38.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay38.Name = "CalendarDay38"
        Me.CalendarDay38.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay38.TabIndex = 44
        '
        'CalendarDay39
        '
        Me.CalendarDay39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay39.Location = New System.Drawing.Point(337, 441)
        Me.CalendarDay39.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay39.Name = "CalendarDay39"
        Me.CalendarDay39.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay39.TabIndex = 45
        '
        'CalendarDay40
        '
        Me.CalendarDay40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay40.Location = New System.Drawing.Point(449, 441)
        Me.CalendarDay40.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay40.Name = "CalendarDay40"
        Me.CalendarDay40.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay40.TabIndex = 46
        '
        'CalendarDay41
        '
        Me.CalendarDay41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay41.Location = New System.Drawing.Point(561, 441)
        Me.CalendarDay41.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay41.Name = "CalendarDay41"
        Me.CalendarDay41.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay41.TabIndex = 47
        '
        'CalendarDay42
        '
        Me.CalendarDay42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarDay42.Location = New System.Drawing.Point(673, 441)
        Me.CalendarDay42.Margin = New System.Windows.Forms.Padding(1)
        Me.CalendarDay42.Name = "CalendarDay42"
        Me.CalendarDay42.Size = New System.Drawing.Size(110, 82)
        Me.CalendarDay42.TabIndex = 48
        '
        'calendarView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Controls.Add(Me.daysTable)
        Me.Controls.Add(Me.navTable)
        Me.Name = "calendarView"
        Me.Size = New System.Drawing.Size(786, 553)
        Me.navTable.ResumeLayout(False)
        Me.daysTable.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents navTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdPreviousYear As System.Windows.Forms.Button
    Friend WithEvents cmdPreviousMonth As System.Windows.Forms.Button
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents cmdNextMonth As System.Windows.Forms.Button
    Friend WithEvents cmdNextYear As System.Windows.Forms.Button
    Friend WithEvents daysTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSunday As System.Windows.Forms.Label
    Friend WithEvents lblMonday As System.Windows.Forms.Label
    Friend WithEvents lblTuesday As System.Windows.Forms.Label
    Friend WithEvents lblWednesday As System.Windows.Forms.Label
    Friend WithEvents lblThursday As System.Windows.Forms.Label
    Friend WithEvents lblFriday As System.Windows.Forms.Label
    Friend WithEvents lblSaturday As System.Windows.Forms.Label
    Friend WithEvents CalendarDay1 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay2 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay3 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay4 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay5 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay6 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay7 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay8 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay9 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay10 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay11 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay12 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay13 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay14 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay15 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay16 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay17 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay18 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay19 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay20 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay21 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay22 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay23 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay24 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay25 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay26 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay27 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay28 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay29 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay30 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay31 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay32 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay33 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay34 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay35 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay36 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay37 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay38 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay39 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay40 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay41 As DirectReminder.calendarDay
    Friend WithEvents CalendarDay42 As DirectReminder.calendarDay
End Class
