''' <summary>
''' The month of the main form's calendar mode: 7 columns, Sunday to Saturday, and 6 rows of day
''' cells, cell index = number - 1, as MonthDays lays out its own month.
''' </summary>
Public Class calendarView
    ''' <summary>
    ''' The main form; runCalendar sets it before the first setMonth.
    ''' </summary>
    Public DRForm As frmDirectReminder = Nothing
    Dim daysArr(41) As calendarDay
    Dim curMonth As Date
    ''' <summary>
    ''' The day marked as today when the month was last filled; daySelection moves the mark when the
    ''' date changes.
    ''' </summary>
    Dim markedDay As Date
    Dim dayColor As String = "InactiveCaption"
    Dim otherMonthColor As String = "InactiveCaptionText"
    Dim todayColor As String = "Orange"

    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            syncDays()
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub syncDays()
        daysArr(0) = CalendarDay1
        daysArr(1) = CalendarDay2
        daysArr(2) = CalendarDay3
        daysArr(3) = CalendarDay4
        daysArr(4) = CalendarDay5
        daysArr(5) = CalendarDay6
        daysArr(6) = CalendarDay7
        daysArr(7) = CalendarDay8
        daysArr(8) = CalendarDay9
        daysArr(9) = CalendarDay10
        daysArr(10) = CalendarDay11
        daysArr(11) = CalendarDay12
        daysArr(12) = CalendarDay13
        daysArr(13) = CalendarDay14
        daysArr(14) = CalendarDay15
        daysArr(15) = CalendarDay16
        daysArr(16) = CalendarDay17
        daysArr(17) = CalendarDay18
        daysArr(18) = CalendarDay19
        daysArr(19) = CalendarDay20
        daysArr(20) = CalendarDay21
        daysArr(21) = CalendarDay22
        daysArr(22) = CalendarDay23
        daysArr(23) = CalendarDay24
        daysArr(24) = CalendarDay25
        daysArr(25) = CalendarDay26
        daysArr(26) = CalendarDay27
        daysArr(27) = CalendarDay28
        daysArr(28) = CalendarDay29
        daysArr(29) = CalendarDay30
        daysArr(30) = CalendarDay31
        daysArr(31) = CalendarDay32
        daysArr(32) = CalendarDay33
        daysArr(33) = CalendarDay34
        daysArr(34) = CalendarDay35
        daysArr(35) = CalendarDay36
        daysArr(36) = CalendarDay37
        daysArr(37) = CalendarDay38
        daysArr(38) = CalendarDay39
        daysArr(39) = CalendarDay40
        daysArr(40) = CalendarDay41
        daysArr(41) = CalendarDay42
    End Sub

    ''' <summary>
    ''' Shows the month of the date given, which becomes the main form's calendarDate (the cells
    ''' read it). While runCalendar is loading the calendar, the view is shown and the list hidden.
    ''' </summary>
    Public WriteOnly Property setMonth() As Date
        Set(ByVal value As Date)
            Try
                DRForm.oCurConf.calendarDate = value
                curMonth = New Date(value.Year, value.Month, 1)
                lblMonth.Text = DRForm.oCurConf.programLanguage.selectMonth(curMonth.Month) & " " & curMonth.Year
                If DRForm.calendarIsLoading Then
                    DRForm.ReminderList.Visible = False
                    Me.Visible = True
                End If
                fillDays()
                DRForm.calendarIsLoading = False
            Catch ex As Exception
                If False Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
                End If
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The cell of the 1st is its weekday, Sunday 0, but a Sunday 1st goes to the second row, so
    ''' cell 0 always shows a day of the previous month.
    ''' </summary>
    Private Function firstIndex() As Integer
        Dim index As Integer = CInt(curMonth.DayOfWeek)
        If index = DayOfWeek.Sunday Then index = 7
        Return index
    End Function

    Private Sub fillDays()
        Dim first As Integer = firstIndex()
        Dim daysInMonth As Integer = Date.DaysInMonth(curMonth.Year, curMonth.Month)
        Dim prevMonth As Date = curMonth.AddMonths(-1)
        Dim prevDays As Integer = Date.DaysInMonth(prevMonth.Year, prevMonth.Month)
        Dim index As Integer
        For index = 0 To 41
            ' The cells reach the main form only through the DRForm that passMain sets.
            daysArr(index).passMain(DRForm)
            If index < first Then
                daysArr(index).prepareDay(prevDays - first + index + 1, otherMonthColor, False)
            ElseIf index < first + daysInMonth Then
                If curMonth.AddDays(index - first) = Now.Date Then
                    daysArr(index).prepareDay(index - first + 1, todayColor)
                Else
                    daysArr(index).prepareDay(index - first + 1, dayColor)
                End If
            Else
                daysArr(index).prepareDay(index - first - daysInMonth + 1, otherMonthColor, False)
            End If
            daysArr(index).setFields()
        Next
        markedDay = Now.Date
    End Sub

    ''' <summary>
    ''' Refills every cell's reminders from the main form's listTable, after it is reloaded.
    ''' </summary>
    Public Sub refreshDays()
        Try
            Dim index As Integer
            For index = 0 To 41
                daysArr(index).setFields()
            Next
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Called on every Operations tick, in list mode too: it does nothing until the date changes,
    ''' then moves the today mark.
    ''' </summary>
    Public Sub daySelection()
        Try
            If markedDay = Nothing Or markedDay = Now.Date Then Exit Sub
            If markedDay.Year = curMonth.Year And markedDay.Month = curMonth.Month Then
                daysArr(firstIndex() + markedDay.Day - 1).prepareDay(markedDay.Day, dayColor)
            End If
            markedDay = Now.Date
            If markedDay.Year = curMonth.Year And markedDay.Month = curMonth.Month Then
                daysArr(firstIndex() + markedDay.Day - 1).prepareDay(markedDay.Day, todayColor)
            End If
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub moveMonth(ByVal months As Integer)
        Try
            setMonth = DRForm.oCurConf.calendarDate.AddMonths(months)
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub cmdPreviousYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreviousYear.Click
        moveMonth(-12)
    End Sub

    Private Sub cmdPreviousMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreviousMonth.Click
        moveMonth(-1)
    End Sub

    Private Sub cmdNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextMonth.Click
        moveMonth(1)
    End Sub

    Private Sub cmdNextYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextYear.Click
        moveMonth(12)
    End Sub

    ''' <summary>
    ''' Retitles the day names and the navigation, and passes the texts to every cell. It runs at
    ''' Load, on a worker thread, before DRForm is set.
    ''' </summary>
    Public Sub changeLanguage(ByVal curLanguage As language.dLanguage)
        Try
            lblSunday.Text = curLanguage.daySuday
            lblMonday.Text = curLanguage.dayMonday
            lblTuesday.Text = curLanguage.dayTuesday
            lblWednesday.Text = curLanguage.dayWed
            lblThursday.Text = curLanguage.dayThursday
            lblFriday.Text = curLanguage.dayFriday
            lblSaturday.Text = curLanguage.daySat
            cmdPreviousYear.Text = curLanguage.previousYear
            cmdPreviousMonth.Text = curLanguage.previousMonth
            cmdNextMonth.Text = curLanguage.nextMonth
            cmdNextYear.Text = curLanguage.nextYear
            Dim index As Integer
            For index = 0 To 41
                daysArr(index).changeLanguage(curLanguage)
            Next
        Catch ex As Exception
            If False Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

End Class
