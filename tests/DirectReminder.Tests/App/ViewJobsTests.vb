Imports System.Linq
Imports System.Windows.Forms
Imports DirectReminder
Imports Xunit

''' <summary>
''' Jobs 9 to 12 on the running main form: the type filter and Review, adding and deleting reminder
''' types, list and calendar views with month moves, and moving a reminder by dropping it on a day.
''' </summary>
Public Class ViewJobsTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    Private Shared Function Unique(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>A reminder written by the program's adapter; its ID.</summary>
    Private Shared Function AddReminder(ByVal f As frmDirectReminder, ByVal type As String, ByVal owner As String, ByVal day As Date, ByVal active As Boolean) As Integer
        Return Ui(Function()
                      f.ReminderTA.Insert(type, owner, day.ToShortDateString, "9:30", 3, 3, False, False, "", active, owner, Now.ToShortDateString, Now.ToShortTimeString, day.Day, day.Month, day.Year)
                      Return f.ReminderTA.GetAllReminderRows().Cast(Of ProgramDS.ReminderRow).Single(Function(r) r.Participant = owner).ReminderID
                  End Function)
    End Function

    Private Shared Function DateOf(ByVal f As frmDirectReminder, ByVal id As Integer) As String
        Return Ui(Function() f.ReminderTA.GetAllReminderRows().FindByReminderID(id).laFecha)
    End Function

    Private Shared Function Owners(ByVal f As frmDirectReminder) As String()
        Return Ui(Function() f.ReminderList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
    End Function

    Private Shared Function Types(ByVal f As frmDirectReminder) As String()
        Return Ui(Function() f.TypeList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
    End Function

    ''' <summary>Clicks a type in the type list as a user does: selects it, then MouseClick.</summary>
    Private Shared Sub ClickType(ByVal f As frmDirectReminder, ByVal type As String)
        Ui(Sub()
               Dim item As ListViewItem = f.TypeList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = type)
               item.Selected = True
               Raise(f.TypeList, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, item.Position.X, item.Position.Y, 0))
           End Sub)
    End Sub

    Private Shared Sub ListMode(ByVal f As frmDirectReminder)
        If Ui(Function() f.showCalendar) Then Ui(Sub() f.SwitchModesToolStripMenuItem.PerformClick())
    End Sub

    <Fact>
    Public Sub TypeClickListsThatTypesActiveRemindersAndReviewListsAll()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim type As String = Unique("vj9")
        Ui(Sub()
               f.ReminderTypeTableAdapter.Insert(type)
               f.fillReminderType()
           End Sub)
        AddReminder(f, type, type & "on", Today.AddDays(3), True)
        AddReminder(f, type, type & "off", Today.AddDays(4), False)
        AddReminder(f, "other", type & "other", Today.AddDays(5), True)
        ListMode(f)

        ' A click right after a save only records the type (updatedSelection): the second refreshes.
        ClickType(f, type)
        ClickType(f, type)
        Assert.Equal(New String() {type & "on"}, Owners(f))

        Ui(Sub() f.ReviewRemindersToolStripMenuItem.PerformClick())
        Assert.Equal(New String() {type & "off", type & "on", type & "other"}, Owners(f).Where(Function(o) o.StartsWith(type)).OrderBy(Function(o) o).ToArray())
    End Sub

    <Fact>
    Public Sub TypesAreAddedAndDeletedInTheLanguagesTable()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim english As String = Unique("vj10e")
        Dim spanish As String = Unique("vj10s")
        ' English: Add Type puts a new entry in the list, and its label edit stores the name.
        Ui(Sub() f.AddTypeToolStripMenuItem.PerformClick())
        Dim index As Integer = Ui(Function() f.TypeList.Items.Count - 1)
        Assert.Equal(Ui(Function() f.oCurConf.programLanguage.curLanguage.newType), Types(f)(index))
        Ui(Sub() Raise(f.TypeList, "OnAfterLabelEdit", New LabelEditEventArgs(index, english)))
        Assert.Contains(english, Types(f))
        Ui(Sub() f.TypeList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = english).Selected = True)
        Ui(Sub() f.DeleteToolStripMenuItem1.PerformClick())
        Assert.DoesNotContain(english, Types(f))
        ' A label edit that ends with no change stores no type.
        Ui(Sub() f.AddTypeToolStripMenuItem.PerformClick())
        Ui(Sub() Raise(f.TypeList, "OnAfterLabelEdit", New LabelEditEventArgs(f.TypeList.Items.Count - 1)))
        Assert.False(Ui(Function() f.ReminderDS.ReminderType.Cast(Of ProgramDS.ReminderTypeRow).Any(Function(r) r.IsReminderTypeNull())))

        ' Spanish: Enter in the edit dialog's type box stores the typed type in TipoDeMensaje.
        Ui(Sub() f.oCurConf.curLanguage = language.Language.Español)
        Try
            Post(Sub() f.NewReminder.PerformClick())
            Dim edit As frmEditReminder = WaitFor(Of frmEditReminder)()
            Ui(Sub()
                   edit.cbxReminderType.Text = spanish
                   Raise(edit.cbxReminderType, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   edit.Close()
               End Sub)
            Assert.Contains(spanish, Types(f))
            Assert.Contains(spanish, Ui(Function() f.ReminderDS.TipoDeMensaje.Cast(Of ProgramDS.TipoDeMensajeRow).Select(Function(r) r.TipoDeMensaje).ToArray()))
            Assert.DoesNotContain(spanish, Ui(Function() f.ReminderDS.ReminderType.Cast(Of ProgramDS.ReminderTypeRow).Select(Function(r) r.ReminderType).ToArray()))
            Ui(Sub() f.TypeList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = spanish).Selected = True)
            Ui(Sub() f.DeleteToolStripMenuItem1.PerformClick())
            Assert.DoesNotContain(spanish, Types(f))
        Finally
            Ui(Sub() f.oCurConf.curLanguage = language.Language.English)
            Ui(Sub() f.fillReminderType())
        End Try
    End Sub

    <Fact>
    Public Sub CalendarViewShowsTheWholeMonthAndMovesThroughMonths()
        Dim f As frmDirectReminder = AppHarness.Main()
        ListMode(f)
        Ui(Sub() f.displayCalendar.PerformClick())
        Dim view As calendarView = f.CalendarView
        Assert.True(Ui(Function() view.Visible And Not f.ReminderList.Visible))
        Assert.Equal(Ui(Function() f.oCurConf.programLanguage.selectMonth(Today.Month)) & " " & Today.Year, Ui(Function() view.lblMonth.Text))
        ' Saturday, the last column, lies inside the window.
        Assert.True(Ui(Function() f.RectangleToClient(view.lblSaturday.RectangleToScreen(view.lblSaturday.ClientRectangle)).Right <= f.ClientSize.Width))

        Ui(Sub() view.cmdNextMonth.PerformClick())
        Ui(Sub() view.cmdPreviousYear.PerformClick())
        Dim shown As Date = Today.AddMonths(-11)
        Assert.Equal(Ui(Function() f.oCurConf.programLanguage.selectMonth(shown.Month)) & " " & shown.Year, Ui(Function() view.lblMonth.Text))

        Ui(Sub() f.SwitchModesToolStripMenuItem.PerformClick())
        Assert.True(Ui(Function() f.ReminderList.Visible And Not view.Visible))
    End Sub

    <Fact>
    Public Sub ReminderSavedInCalendarModeShowsOnItsDay()
        ' The calendar refills while the edit dialog is still open, which on Mono disables the form.
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim name As String = Unique("vj11")
        Dim day As New Date(Today.Year, Today.Month, 20)
        ListMode(f)
        Ui(Sub() f.displayCalendar.PerformClick())
        Try
            Post(Sub() f.NewReminder.PerformClick())
            Dim edit As frmEditReminder = WaitFor(Of frmEditReminder)()
            Ui(Sub()
                   edit.cbxReminderType.Text = name
                   edit.txtOwner.Text = name
                   edit.txtReminder.Text = name
                   edit.chkByCell.Checked = False
                   edit.cmdDate.Text = day.ToShortDateString
                   f.oCurConf.selDate = day
               End Sub)
            Post(Sub() edit.cmdSave.PerformClick())
            CloseMessageBox(DialogResult.Yes)
            Assert.True(WaitUntil(Function() Not Application.OpenForms.OfType(Of frmEditReminder).Any()))
            Dim box As GroupBox = Ui(Function() f.CalendarView.Controls.Find("dayNumberBox", True).Cast(Of GroupBox).First(Function(b) b.Enabled And b.Text = "20"))
            Assert.True(Ui(Function() CType(box.Parent, calendarDay).lblDate1.Visible))
        Finally
            Ui(Sub() f.SwitchModesToolStripMenuItem.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub DroppingAReminderOnADayMovesItThere()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("vj12")
        Dim first As New Date(Today.Year, Today.Month, 1)
        Dim id As Integer = AddReminder(f, "vj12", owner, first.AddDays(2), True)
        ListMode(f)
        Ui(Sub() f.displayCalendar.PerformClick())
        Try
            ' The cell of the 20th, as a label's drag hands on the reminder's ID text.
            Dim box As GroupBox = Ui(Function() f.CalendarView.Controls.Find("dayNumberBox", True).Cast(Of GroupBox).First(Function(b) b.Enabled And b.Text = "20"))
            Dim drag As New DragEventArgs(New DataObject(DataFormats.Text, id.ToString), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            Ui(Sub() Raise(box, "OnDragEnter", drag))
            Assert.Equal(DragDropEffects.Copy, drag.Effect)
            Ui(Sub() Raise(box, "OnDragDrop", drag))
            Assert.Equal(first.AddDays(19).ToShortDateString, DateOf(f, id))
            ' A day of another month (a grey cell) takes no drop.
            Dim grey As GroupBox = Ui(Function() f.CalendarView.Controls.Find("dayNumberBox", True).Cast(Of GroupBox).First(Function(b) Not CBool(b.Tag)))
            Ui(Sub() Raise(grey, "OnDragDrop", drag))
            Assert.Equal(first.AddDays(19).ToShortDateString, DateOf(f, id))
        Finally
            Ui(Sub() f.SwitchModesToolStripMenuItem.PerformClick())
        End Try

        ' Onto a day of the pop-up month, which shows the next month, where dates are written day
        ' first.
        Dim pop As frmCurMonth = Ui(Function() New frmCurMonth())
        Ui(Sub()
               pop.setDRForm(f)
               pop.MonthDays1.displayMonth(first.AddMonths(1))
           End Sub)
        ' The 1st sits in its weekday's cell (Sunday in the second row), so label 20 holds the day
        ' 20 less that cell (13 to 19).
        Dim cellOfFirst As Integer = If(first.AddMonths(1).DayOfWeek = DayOfWeek.Sunday, 7, CInt(first.AddMonths(1).DayOfWeek))
        Dim label As Label = pop.MonthDays1.lblDay20
        Assert.Equal(CStr(20 - cellOfFirst), Ui(Function() label.Text))
        Dim dayFirst As New Globalization.CultureInfo("en-GB")
        Ui(Sub()
               Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
               Threading.Thread.CurrentThread.CurrentCulture = dayFirst
               Try
                   Raise(label, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, id.ToString), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
               Finally
                   Threading.Thread.CurrentThread.CurrentCulture = culture
                   pop.Dispose()
               End Try
           End Sub)
        Try
            Assert.Equal(first.AddMonths(1).AddDays(19 - cellOfFirst).ToString("d", dayFirst), DateOf(f, id))
        Finally
            ' Its date, written day first, is no date to the other tests.
            Ui(Sub() f.ReminderTA.deletePermanently(id))
        End Try
    End Sub
End Class
