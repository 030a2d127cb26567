Imports System.Linq
Imports System.Windows.Forms
Imports DirectReminder
Imports Xunit

''' <summary>
''' Jobs 2 to 8 on the running main form: add, edit, delete, deactivate, change the time, edit
''' the text in place and select a reminder, through its buttons, menus and list.
''' </summary>
Public Class ReminderJobsTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so TestEnv.Init runs before every
    ''' test here.
    ''' </summary>
    Public Sub New()
        TestEnv.Init()
    End Sub

    ''' <summary>Shows the active reminders of every type, as a click on the type list's "Any Type".</summary>
    Private Shared Sub ShowAnyType(ByVal f As frmDirectReminder)
        AppHarness.Ui(Sub()
                          ' First throws if no entry carries the current language's any-type
                          ' label, so the type list must already be filled in that language.
                          Dim item As ListViewItem = f.TypeList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = f.oCurConf.programLanguage.curLanguage.anyType)
                          item.Selected = True
                          ' The item is selected before the click is raised through OnMouseClick,
                          ' so the handler finds it selected, as after a user's click.
                          Raise(f.TypeList, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                      End Sub)
    End Sub

    ''' <summary>A reminder of that participant in the data file, shown in the list (DB Reload).</summary>
    Private Shared Function NewRow(ByVal f As frmDirectReminder, ByVal owner As String) As ProgramDS.ReminderRow
        ' Three days ahead at a random minute from 600 to 1199, i.e. 10:00 to 19:59; a draw of 750
        ' gives 12:30 on that day.
        Dim d As Date = Now.Date.AddDays(3).AddMinutes(New Random().Next(600, 1200))
        ' Written through the form's adapter, not the dialog, with tries and interval 3 and 3, the
        ' active flag True and the text "text of " plus the owner; day, month and year are passed
        ' apart from the date string.
        AppHarness.Ui(Sub() f.ReminderTA.Insert("Any Type", owner, d.ToShortDateString, d.ToShortTimeString, 3, 3, True, False, "5551234", True, "text of " & owner, Now.ToShortDateString, Now.ToShortTimeString, d.Day, d.Month, d.Year))
        ' The list must show all types before the reload, or a row of type "Any Type" may stay off
        ' it.
        ShowAnyType(f)
        AppHarness.Ui(Sub() f.DBReloadToolStripMenuItem.PerformClick())
        Return Row(f, owner)
    End Function

    Private Shared Function Unique(ByVal job As String) As String
        ' Eight hex digits of a fresh GUID (format "N" has no hyphens) keep each owner distinct,
        ' so lookups by owner in the shared data file hit only this test's row.
        Return job & "-" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Presses Save and answers the confirmation Yes; closes the dialog if it stays.</summary>
    Private Shared Sub SaveAndConfirm(ByVal dlg As frmEditReminder)
        ' Posted, not run through Ui, because the save leads to a confirmation box that
        ' CloseMessageBox answers next.
        AppHarness.Post(Sub() dlg.cmdSave.PerformClick())
        AppHarness.CloseMessageBox(DialogResult.Yes)
        AppHarness.WaitUntil(Function() dlg.cmdSave.Enabled)
        ' The dialog may already be gone after saving; Close is clicked only if it still exists.
        AppHarness.Ui(Sub() If Not dlg.IsDisposed Then dlg.cmdClose.PerformClick())
    End Sub

    <Fact>
    Public Sub NewButtonAddsTheReminderWithTheDateChosenInTheCalendar()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("Add")
        Dim day As Date = Now.Date.AddDays(9)
        ' Posted because the edit dialog stays open while the test fills it; WaitFor then picks it
        ' up.
        AppHarness.Post(Sub() f.NewReminder.PerformClick())
        Dim dlg As frmEditReminder = AppHarness.WaitFor(Of frmEditReminder)()
        AppHarness.Post(Sub() dlg.cmdDate.PerformClick())
        Dim cal As frmCalendar = AppHarness.WaitFor(Of frmCalendar)()
        AppHarness.Ui(Sub()
                          cal.calDate.SetDate(day)
                          cal.cmdDone.PerformClick()
                      End Sub)
        ' The other fields are filled only once the date chosen in the calendar shows on the
        ' dialog's date button.
        AppHarness.WaitUntil(Function() dlg.cmdDate.Text = day.ToShortDateString)
        AppHarness.Ui(Sub()
                          dlg.txtOwner.Text = owner
                          dlg.chkByCell.Checked = True
                          dlg.txtCellNumber.Text = "5551234"
                          dlg.txtReminder.Text = "buy milk " & owner
                          ' Index 1 and index 0 are the entries stored as Tries.Two and
                          ' tryInterval.OneHour, as the assertions below expect.
                          dlg.cbxTries.SelectedIndex = 1
                          dlg.cbxInterval.SelectedIndex = 0
                      End Sub)
        ' No time is chosen, so the time shown on the button before saving is the one the row must
        ' hold.
        Dim time As String = AppHarness.Ui(Function() dlg.cmdTime.Text)
        SaveAndConfirm(dlg)

        Dim r As ProgramDS.ReminderRow = Row(f, owner)
        Assert.NotNull(r)
        Assert.Equal("buy milk " & owner, r.Reminder)
        Assert.Equal(day.ToShortDateString, r.laFecha)
        Assert.Equal(time, r.Hora)
        Assert.Equal("5551234", r.CellNumber)
        Assert.Equal({curConf.Tries.Two, curConf.tryInterval.OneHour}, {CType(r.Tries, curConf.Tries), CType(r.TryInterval, curConf.tryInterval)})
        ' Subitem 1 holds the participant; subitems 4 and 5 show tries and interval by their enum
        ' names.
        Dim listed As ListViewItem = AppHarness.Ui(Function() f.ReminderList.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = owner))
        Assert.Equal({"Two", "OneHour"}, AppHarness.Ui(Function() {listed.SubItems(4).Text, listed.SubItems(5).Text}))
    End Sub

    <Fact>
    Public Sub ListMenuEditChangesTheSameReminder()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("Edit")
        Dim before As ProgramDS.ReminderRow = NewRow(f, owner)
        SelectRow(f, owner)
        AppHarness.Post(Sub() f.EditReminderToolStripMenuItem.PerformClick())
        Dim dlg As frmEditReminder = AppHarness.WaitFor(Of frmEditReminder)()
        Assert.Equal(before.Reminder, AppHarness.Ui(Function() dlg.txtReminder.Text))
        ' The row's tries and interval (3, 3) are shown and saved as they are.
        Assert.Equal({"Four", "FourHours"}, AppHarness.Ui(Function() {dlg.cbxTries.Text, dlg.cbxInterval.Text}))
        AppHarness.Ui(Sub() dlg.txtReminder.Text = "edited " & owner)
        SaveAndConfirm(dlg)

        Dim after As ProgramDS.ReminderRow = Row(f, owner)
        ' The same ID shows the edit updated the row in place rather than adding one.
        Assert.Equal(before.ReminderID, after.ReminderID)
        Assert.Equal("edited " & owner, after.Reminder)
        Assert.Equal({before.Tries, before.TryInterval}, {after.Tries, after.TryInterval})
    End Sub

    <Fact>
    Public Sub ListMenuDeleteAsksAndDeletesOnYes()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("Delete")
        NewRow(f, owner)
        SelectRow(f, owner)
        AppHarness.Post(Sub() f.DeleteReminderToolStripMenuItem.PerformClick())
        ' CloseMessageBox returns the box's text, which must be the current language's delete
        ' question.
        Assert.Equal(AppHarness.Ui(Function() f.oCurConf.programLanguage.curLanguage.sureDelete), AppHarness.CloseMessageBox(DialogResult.Yes))
        ' The list may refresh after the box closes, hence the wait.
        Assert.True(AppHarness.WaitUntil(Function() Not f.ReminderList.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(1).Text = owner)))
        Assert.Null(Row(f, owner))
    End Sub

    <Fact>
    Public Sub EditMenuDeactivateKeepsTheRowButTakesItOffTheList()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("Deactivate")
        NewRow(f, owner)
        SelectRow(f, owner)
        ' Run through Ui directly: no box has to be answered.
        AppHarness.Ui(Sub() f.DeactivateToolStripMenuItem.PerformClick())

        Assert.False(Row(f, owner).Active)
        Assert.False(AppHarness.Ui(Function() f.ReminderList.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(1).Text = owner)))
    End Sub

    <Fact>
    Public Sub ListMenuUpdateTimeStoresTheTimeChosenInFrmTimes()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("Time")
        NewRow(f, owner)
        SelectRow(f, owner)
        AppHarness.Post(Sub() f.UpdateTimeToolStripMenuItem.PerformClick())
        Dim dlg As frmTimes = AppHarness.WaitFor(Of frmTimes)()
        Dim chosen As String = AppHarness.Ui(Function()
                                                 ' By the expected "7:45 AM", hour tab 6 stands for 7
                                                 ' and minute tab 9 for 45.
                                                 dlg.tabHours.SelectedIndex = 6
                                                 Raise(dlg.tabHours, "OnClick", EventArgs.Empty)
                                                 dlg.tabMinutes.SelectedIndex = 9
                                                 Raise(dlg.tabMinutes, "OnClick", EventArgs.Empty)
                                                 dlg.optAM.Checked = True
                                                 ' Read inside the same call, before Done closes the
                                                 ' dialog.
                                                 Return dlg.lblDisplay.Text
                                             End Function)
        AppHarness.Ui(Sub() dlg.cmdDone.PerformClick())

        Assert.Equal("7:45 AM", chosen)
        ' The stored time may lag the dialog's closing, so the row is polled.
        Assert.True(AppHarness.WaitUntil(Function() Row(f, owner).Hora = chosen))
    End Sub

    <Fact>
    Public Sub EnterInTheReminderBoxStoresTheSelectedRowsText()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("InPlace")
        NewRow(f, owner)
        SelectRow(f, owner)
        AppHarness.Ui(Sub()
                          f.txtReminder.Text = "typed " & owner
                          ' Enter raised on the main form's text box stores the typed text in the
                          ' selected row, with no dialog.
                          Raise(f.txtReminder, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                      End Sub)

        Assert.Equal("typed " & owner, Row(f, owner).Reminder)
    End Sub

    <Fact>
    Public Sub ClickingARowShowsItsTextParticipantAndNumber()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = Unique("Select")
        NewRow(f, owner)
        SelectRow(f, owner)

        Assert.Equal("text of " & owner, AppHarness.Ui(Function() f.txtReminder.Text))
        Assert.Equal(owner, AppHarness.Ui(Function() f.oCurConf.curReminder.listOwner))
        Assert.Equal("5551234", AppHarness.Ui(Function() f.oCurConf.curReminder.listPhoneNumber))
        Assert.True(AppHarness.Ui(Function() f.EditReminderToolStripMenuItem.Enabled))
    End Sub
End Class
