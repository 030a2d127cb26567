Imports System.Windows.Forms
Imports DirectReminder
Imports Xunit

''' <summary>
''' The calendar mode's month (calendarView) and the pop-up month's day labels (MonthDays).
''' </summary>
Public Class CalendarTests
    Private Shared m_main As frmDirectReminder

    Public Sub New()
        TestEnv.Init()
    End Sub

    Private Shared Function MainForm() As frmDirectReminder
        If m_main Is Nothing Then
            m_main = New frmDirectReminder()
            m_main.listTable = New ProgramDS.ReminderDataTable()
        End If
        Return m_main
    End Function

    Private Shared Function Cell(ByVal view As calendarView, ByVal index As Integer) As calendarDay
        Return CType(view.Controls.Find("CalendarDay" & (index + 1), True)(0), calendarDay)
    End Function

    ' 2023: January starts on a Sunday, May Monday, August Tuesday, February Wednesday, June
    ' Thursday, September Friday, April Saturday.
    <Theory>
    <InlineData(1, 7)>
    <InlineData(5, 1)>
    <InlineData(8, 2)>
    <InlineData(2, 3)>
    <InlineData(6, 4)>
    <InlineData(9, 5)>
    <InlineData(4, 6)>
    Public Sub FirstOfMonthSitsInItsWeekdayCell(ByVal month As Integer, ByVal cellOfFirst As Integer)
        Dim f As frmDirectReminder = MainForm()
        Dim view As calendarView = f.CalendarView
        Dim prevDays As Integer = New Date(2023, month, 1).AddDays(-1).Day
        f.calendarIsLoading = True
        view.DRForm = f
        view.setMonth = New Date(2023, month, 15)

        Assert.Equal("1", Cell(view, cellOfFirst).dayNumberBox.Text)
        Assert.True(Cell(view, cellOfFirst).Enabled)
        Assert.Equal(prevDays.ToString(), Cell(view, cellOfFirst - 1).dayNumberBox.Text)
        Assert.False(Cell(view, 0).Enabled)
        Assert.False(f.calendarIsLoading)
        Assert.Equal(New Date(2023, month, 15), f.oCurConf.calendarDate)
    End Sub

    <Fact>
    Public Sub ReminderShowsInItsDaysCell()
        Dim f As frmDirectReminder = MainForm()
        Dim onDay As New Date(2023, 10, 12)
        f.listTable.Clear()
        f.listTable.AddReminderRow("Work", "me", onDay.ToShortDateString, "7:15 AM", 3, 3, False, False, "", True, "call back", onDay.ToShortDateString, 12, 10, 2023, "7:00 AM")
        f.CalendarView.DRForm = f
        f.CalendarView.setMonth = onDay

        ' October 2023 starts on a Sunday: the 1st is cell 7, the 12th cell 18.
        Assert.Equal("7:15 AM", Cell(f.CalendarView, 18).lblDate1.Text)
    End Sub

    <Fact>
    Public Sub PopUpDayClickOpensTheEditorOnThatDay()
        Dim f As frmDirectReminder = MainForm()
        Dim pop As New frmCurMonth()
        pop.setDRForm(f)
        pop.MonthDays1.displayMonth(New Date(2023, 10, 15))
        ' The last cell (index 41) shows the 4th of November.
        Assert.Equal("4", pop.MonthDays1.lblDay42.Text)

        Dim editorDate As String = Nothing
        Dim closer As New Timer()
        closer.Interval = 200
        AddHandler closer.Tick, Sub()
                                    For Each frm As Form In Application.OpenForms
                                        If TypeOf frm Is frmEditReminder Then
                                            closer.Stop()
                                            editorDate = CType(frm, frmEditReminder).cmdDate.Text
                                            frm.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        ' The 1st of October 2023, a Sunday, is in the second row: lblDay8. The pointer rested
        ' on the 2nd (lblDay9) before.
        AppHarness.Raise(pop.MonthDays1.lblDay9, "OnMouseHover", EventArgs.Empty)
        AppHarness.Raise(pop.MonthDays1.lblDay8, "OnClick", EventArgs.Empty)
        closer.Stop()

        Assert.Equal(New Date(2023, 10, 1).ToShortDateString, editorDate)
        Assert.False(f.oCurConf.fromCalendar)
    End Sub
End Class
