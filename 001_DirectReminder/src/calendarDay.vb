''' <summary>
''' A user control that draws one day cell of a month calendar and lets the user work with the
''' reminders on that day. The owner hands itself in through passMain, then prepareDay and setFields
''' fill the cell: up to ten time labels paired by index with reminder IDs from the owner's
''' listTable. A label's MouseDown sets the selection that the context-menu handlers act on and
''' starts a drag carrying the reminder ID as text. Hover shows a tooltip with the reminder's
''' details, and dropping onto another cell's day number moves the reminder to that date. The
''' curPosition and inDragging fields let onDragLeaving tell a plain click, which opens the editor,
''' from a real drag, which opens a next-month popup.
''' </summary>
Public Class calendarDay
    ''' <summary>
    ''' The owning form that holds the data table, table adapter, settings and tooltip. Nearly every
    ''' method, and every Catch block, reads through it, so it must be set before any handler runs.
    ''' </summary>
    Public DRForm As frmDirectReminder = Nothing
    ''' <summary>
    ''' Label slots filled by syncFields. VB gives this array indexes 0 to 10, but only 0 to 9 are
    ''' ever assigned; slot k is lblDate(k+1).
    ''' </summary>
    Dim fieldsArr(10) As Label
    ''' <summary>
    ''' Parallel to fieldsArr: reminderIDs(k) is the ID of the reminder whose time is shown in
    ''' fieldsArr(k). Each setFields call overwrites it from slot 0 upward and never clears it, so
    ''' slots past the last shown label keep IDs from an earlier fill.
    ''' </summary>
    Dim reminderIDs(10) As Integer
    Dim inSynch As Boolean = False
    ''' <summary>
    ''' Set to True once passMain has stored the owner form.
    ''' </summary>
    Dim calendarLoaded As Boolean = False
    ''' <summary>
    ''' The two colour names are resolved with Color.FromName: the first is the label text colour at
    ''' rest, the second while the mouse hovers over a label.
    ''' </summary>
    Dim forGroundColor As String = "DarkBlue"
    Dim lightUpColor As String = "SpringGreen"
    ''' <summary>
    ''' The selection that the context-menu actions use. Each label's MouseDown sets the reminder ID
    ''' and the label slot. The selection is never cleared, not even when the day number is clicked.
    ''' </summary>
    Dim curSelectedID As Integer = 0
    Dim curSelectedField As Integer = 0
    ''' <summary>
    ''' A new, empty record that is handed to the edit form when a reminder is added from this cell.
    ''' No code in this class sets any of its fields.
    ''' </summary>
    Dim editRecord As New curConf.aRecord
    ''' <summary>
    ''' The date this cell stands for, rebuilt by setFields from the calendar's year and month and
    ''' the day number. Until setFields runs on an enabled cell it holds the time the control was
    ''' created. DragDrop uses it as the target date.
    ''' </summary>
    Dim curFecha As DateTime = Now
    ''' <summary>
    ''' Screen position of the mouse at the last left-button press on a label. onDragLeaving
    ''' compares it with the current position.
    ''' </summary>
    Dim curPosition As New Point
    ''' <summary>
    ''' True once the current drag has opened the next-month popup. Each label MouseDown resets it,
    ''' so a new popup can open only once per press.
    ''' </summary>
    Dim inDragging As Boolean = False


    ''' <summary>
    ''' Creates a new popup that shows the month after the current calendar month, so a dragged
    ''' reminder can be dropped on a day there. The popup's bottom edge sits at the cursor: with the
    ''' mouse at Y 600 and a popup height 200, Top is 400. The left edge comes from the owner's
    ''' estimateX. Each call replaces the popup referenced by oCurConf.popUpMonth; the earlier one
    ''' is not closed here.
    ''' </summary>
    Private Sub displayMonth()
        Try
            DRForm.oCurConf.popUpMonth = New frmCurMonth
            DRForm.oCurConf.popUpMonth.Top() = Control.MousePosition.Y - DRForm.oCurConf.popUpMonth.Height
            DRForm.oCurConf.popUpMonth.Left() = DRForm.estimateX(Control.MousePosition.X, DRForm.oCurConf.popUpMonth.Width)
            ' The popup's day grid gets the owner before displayMonth runs, because its cells read
            ' everything through DRForm.
            DRForm.oCurConf.popUpMonth.MonthDays1.DRForm = Me.DRForm
            DRForm.oCurConf.popUpMonth.MonthDays1.displayMonth(DRForm.oCurConf.calendarDate.AddMonths(1))
            DRForm.oCurConf.popUpMonth.Show()
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.

        Try
            InitializeComponent()
            ' Must come after InitializeComponent, which creates the ten labels. Called earlier,
            ' every slot of fieldsArr would stay Nothing.
            syncFields()
            Me.Dock = DockStyle.Fill
            ' Lets the day number act as the drop target for reminders dragged from any cell.
            dayNumberBox.AllowDrop = True
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    ''' <summary>
    ''' Only the reference is stored. ByRef does not change what the caller sees here.
    ''' </summary>
    Public Sub passMain(ByRef inDR As frmDirectReminder)
        Try
            DRForm = inDR
            calendarLoaded = True
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    ''' <summary>
    ''' Sets the colour, number and usable state of the cell. selDay becomes the label text, and
    ''' setFields and AddReminder later turn it back into a day with CInt. selectColor must be a
    ''' colour name that Color.FromName understands.
    ''' </summary>
    Public Sub prepareDay(ByVal selDay As Integer, ByVal selectColor As String, Optional ByVal enable As Boolean = True)
        Try
            dayNumberBox.BackColor = Color.FromName(selectColor)
            ' setFields shows no reminders on cells prepared with enable set to False. It reads the
            ' cell's own flag: on Mono a modal dialog disables the main form, and every cell with it.
            Me.Enabled = enable
            ' The Boolean kept in Tag is what setFields and DragDrop test. While Tag is still
            ' Nothing, before the first prepareDay, the late-bound test reads it as False.
            dayNumberBox.Tag = enable
            dayNumberBox.Text = selDay
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    ''' <summary>
    ''' Rebuilds the reminder labels. All ten are hidden first; then, for an enabled cell, listTable
    ''' is walked in row order and each row whose date matches this day fills the next label with
    ''' its time and records its ID. At most ten fit: with twelve matching rows, slots 0 to 9 are
    ''' filled and the loop exits when slot 9 is written, so the last two never appear. A cell with
    ''' no matching rows shows no labels at all.
    ''' </summary>
    Public Sub setFields()
        Try
            hideFields()
            If dayNumberBox.Tag Then
                ' A day number larger than the month allows makes the Date constructor throw, and
                ' the Catch ends the fill with every label hidden.
                Me.curFecha = New Date(DRForm.oCurConf.calendarDate.Year, DRForm.oCurConf.calendarDate.Month, CInt(dayNumberBox.Text))
                Dim oRow As ProgramDS.ReminderRow = Nothing
                Dim index As Integer = 0
                For Each oRow In DRForm.listTable
                    ' laFecha is parsed from its string form, and both dates are compared through
                    ' ToShortDateString, so any time of day stored with the date is ignored.
                    Dim theDay As DateTime = Date.Parse(oRow.Item("laFecha").ToString)
                    If theDay.ToShortDateString = curFecha.ToShortDateString Then
                        fieldsArr(index).Text = oRow.Item("Hora")
                        reminderIDs(index) = oRow.Item("ReminderID")
                        showField(index)
                        ' The check comes before the increment, so index never reaches 10 and no
                        ' slot past lblDate10 is written.
                        If index = 9 Then Exit For
                        index += 1
                    End If
                Next
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    ''' <summary>
    ''' Hides every reminder label. It returns True on both the normal and the exception path, and
    ''' its one caller ignores the result.
    ''' </summary>
    Private Function hideFields() As Boolean
        Dim hideFieldsRet As Boolean
        Try
            lblDate1.Visible = False
            lblDate2.Visible = False
            lblDate3.Visible = False
            lblDate4.Visible = False
            lblDate5.Visible = False
            lblDate6.Visible = False
            lblDate7.Visible = False
            lblDate8.Visible = False
            lblDate9.Visible = False
            lblDate10.Visible = False
            hideFieldsRet = True
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
            hideFieldsRet = True
        End Try
        Return hideFieldsRet
    End Function

    ''' <summary>
    ''' index must be 0 to 9 here. Slot 10 exists but holds Nothing, and the resulting exception is
    ''' caught.
    ''' </summary>
    Private Sub showField(ByVal index As Integer)
        Try
            fieldsArr(index).Visible = True
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    ''' <summary>
    ''' Fixes the slot order: lblDate1 is slot 0 and lblDate10 is slot 9. The hover and MouseDown
    ''' handlers of lblDate(k+1) pass or read slot k, so this mapping and those handlers must change
    ''' together.
    ''' </summary>
    Private Sub syncFields()
        Try
            fieldsArr(0) = lblDate1
            fieldsArr(1) = lblDate2
            fieldsArr(2) = lblDate3
            fieldsArr(3) = lblDate4
            fieldsArr(4) = lblDate5
            fieldsArr(5) = lblDate6
            fieldsArr(6) = lblDate7
            fieldsArr(7) = lblDate8
            fieldsArr(8) = lblDate9
            fieldsArr(9) = lblDate10
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Switches all the menu actions that need a selected reminder. Add Reminder is left out, so it
    ''' stays usable when the day number itself is clicked.
    ''' </summary>
    Private Sub enableMenues(ByVal activate As Boolean)
        Try
            EditReminderToolStripMenuItem.Enabled = activate
            DeactivateReminderToolStripMenuItem.Enabled = activate
            ActivateReminderToolStripMenuItem.Enabled = activate
            DeleteReminderToolStripMenuItem.Enabled = activate
            PlayReminderToolStripMenuItem1.Enabled = activate
            PlayOnPhoneToolStripMenuItem1.Enabled = activate
            UpdateTimeToolStripMenuItem.Enabled = activate
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Moves the dragged reminder to this cell's date. The drag data is the reminder ID as text,
    ''' set by a label's MouseDown, and changeDate receives the short date string of curFecha
    ''' together with that ID. refreshReminderTA then reloads the data.
    ''' </summary>
    Private Sub dayNumberBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dayNumberBox.DragDrop
        Try
            ' A day of another month takes no drop (Mono, unlike Windows, drops on a disabled cell).
            If Not dayNumberBox.Tag Then Exit Sub
            ' Hiding the popup has its own empty Catch, so a popup that was never created does not
            ' stop the move.
            Try
                DRForm.oCurConf.popUpMonth.Hide()
            Catch ex As Exception

            End Try
            DRForm.ReminderTA.changeDate(curFecha.ToShortDateString, e.Data.GetData(DataFormats.Text).ToString)
            DRForm.refreshReminderTA()
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only text data gets an effect. Copy matches the effect offered by DoDragDrop; any other data
    ''' keeps the effect None, so no drop can happen.
    ''' </summary>
    Private Sub dayNumberBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dayNumberBox.DragEnter
        Try
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Decides what leaving a label during a drag means. DoDragDrop starts on every left press, so
    ''' a plain click also produces a DragLeave. If the mouse is exactly where it was pressed, for
    ''' example pressed at (300,200) and still at (300,200), the editor opens. If it has moved, say
    ''' to (310,205), the first leave opens the next-month popup, and inDragging blocks further
    ''' popups until the next press.
    ''' </summary>
    Private Sub onDragLeaving()
        Try
            Dim stillInPlace As Boolean = (curPosition.X = Control.MousePosition.X And curPosition.Y = Control.MousePosition.Y)
            If stillInPlace Then
                ' Treated as a click on the reminder: its editor opens for the selected ID.
                editRecords()
            Else
                If Not inDragging Then
                    inDragging = True
                    displayMonth()
                End If
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' All ten label DragLeave handlers route to the same logic. The label that raised the event
    ''' plays no part; only the mouse position and inDragging are used.
    ''' </summary>
    Private Sub lblDate1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate1.DragLeave
        onDragLeaving()
    End Sub

    Private Sub lblDate2_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate2.DragLeave
        onDragLeaving()
    End Sub

    Private Sub lblDate3_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate3.DragLeave
        onDragLeaving()
    End Sub
    Private Sub lblDate4_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate4.DragLeave
        onDragLeaving()
    End Sub
    Private Sub lblDate5_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate5.DragLeave
        onDragLeaving()
    End Sub
    Private Sub lblDate6_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate6.DragLeave
        onDragLeaving()
    End Sub
    Private Sub lblDate7_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate7.DragLeave
        onDragLeaving()
    End Sub
    Private Sub lblDate8_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate8.DragLeave
        onDragLeaving()
    End Sub
    Private Sub lblDate9_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate9.DragLeave
        onDragLeaving()
    End Sub
    Private Sub lblDate10_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate10.DragLeave
        onDragLeaving()
    End Sub

    ''' <summary>
    ''' The selection is set for every mouse button, so a right-click prepares the context menu for
    ''' this reminder and switches its actions on. A left press also records the screen position and
    ''' starts a drag carrying reminderIDs(0) as text. DoDragDrop does not return until the drag
    ''' ends, and the DragLeave and drop handlers run during that call.
    ''' </summary>
    Private Sub lblDate1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate1.MouseDown
        Try
            curSelectedID = reminderIDs(0)
            curSelectedField = 0
            enableMenues(True)
            inDragging = False
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(0).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub
    ''' <summary>
    ''' Same steps as the lblDate1 handler, for slot 1 and lblDate2.
    ''' </summary>
    Private Sub lblDate2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate2.MouseDown
        Try
            curSelectedID = reminderIDs(1)
            curSelectedField = 1
            enableMenues(True)
            inDragging = False
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(1).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Slot 2. In this handler and the ones below, inDragging is reset before the menus are
    ''' enabled, the reverse of the first two handlers; both steps finish before the drag starts.
    ''' </summary>
    Private Sub lblDate3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate3.MouseDown
        Try
            curSelectedID = reminderIDs(2)
            curSelectedField = 2
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(2).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate4.MouseDown
        Try
            curSelectedID = reminderIDs(3)
            curSelectedField = 3
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(3).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
        
    End Sub
    Private Sub lblDate5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate5.MouseDown
        Try
            curSelectedID = reminderIDs(4)
            curSelectedField = 4
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(4).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
        
    End Sub
    Private Sub lblDate6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate6.MouseDown
        Try
            curSelectedID = reminderIDs(5)
            curSelectedField = 5
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(5).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub
    Private Sub lblDate7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate7.MouseDown
        Try
            curSelectedID = reminderIDs(6)
            curSelectedField = 6
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(6).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub
    Private Sub lblDate8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate8.MouseDown
        Try
            curSelectedID = reminderIDs(7)
            curSelectedField = 7
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(7).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub
    Private Sub lblDate9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate9.MouseDown
        Try
            curSelectedID = reminderIDs(8)
            curSelectedField = 8
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(8).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
      
    End Sub
    ''' <summary>
    ''' Last slot, 9, for lblDate10, which is filled only when a day has ten or more reminders.
    ''' </summary>
    Private Sub lblDate10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDate10.MouseDown
        Try
            curSelectedID = reminderIDs(9)
            curSelectedField = 9
            inDragging = False
            enableMenues(True)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                curPosition.X = Control.MousePosition.X
                curPosition.Y = Control.MousePosition.Y
                dayNumberBox.DoDragDrop(reminderIDs(9).ToString, DragDropEffects.Copy)
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
     
    End Sub


    ''' <summary>
    ''' Shows the hover tooltip for the reminder in slot index. It also lights up the label, stores
    ''' the ID in curReminder and copies the reminder text into the owner's txtReminder. Every field
    ''' is fetched from listTable by ID, so a slot whose ID is no longer in the table makes
    ''' FindByReminderID return Nothing, and the exception is caught before any tip is shown.
    ''' </summary>
    Private Sub reminderStatus(ByVal index As Integer)
        Try
            DRForm.reminderTip.Hide(DRForm)
            Dim reminderToShow As String = Nothing
            Dim theDate As String = Date.Parse(DRForm.listTable.FindByReminderID(reminderIDs(index)).Item("laFecha")).ToLongDateString
            Dim theTime As String = DRForm.listTable.FindByReminderID(reminderIDs(index)).Item("hora").ToString
            ' The title is the long date, the localized "at" text and the stored time.
            DRForm.reminderTip.ToolTipTitle = theDate & " " & DRForm.oCurConf.programLanguage.curLanguage.atMsg & theTime
            fieldsArr(index).ForeColor = Color.FromName(lightUpColor)
            DRForm.oCurConf.curReminder.reminderID = reminderIDs(index)
            DRForm.txtReminder.Text = DRForm.listTable.FindByReminderID(reminderIDs(index)).Item("reminder")
            ' An active reminder gets its text wrapped by toParagraph at width 35, then either a
            ' notice with the phone number for on-call reminders or the localized "reminder for"
            ' text, and finally the date and time.
            If Boolean.Parse(DRForm.listTable.FindByReminderID(reminderIDs(index)).Item("Active")) Then
                reminderToShow = DRForm.oCurConf.programLanguage.curLanguage.reminder & ":" & vbCrLf & curConf.toParagraph(DRForm.txtReminder.Text, 35)
                If Boolean.Parse(DRForm.listTable.FindByReminderID(reminderIDs(index)).Item("onCell")) Then
                    reminderToShow &= vbCrLf & vbCrLf & curConf.toParagraph(Application.ProductName & DRForm.oCurConf.programLanguage.curLanguage.mayCallAt & DRForm.listTable.FindByReminderID(reminderIDs(index)).Item("cellNumber"), 35)
                Else
                    reminderToShow &= vbCrLf & vbCrLf & DRForm.oCurConf.programLanguage.curLanguage.reminderFor
                End If
                reminderToShow &= " " & theDate & " " & DRForm.oCurConf.programLanguage.curLanguage.atMsg & theTime
                DRForm.reminderTip.Show(reminderToShow, DRForm, Control.MousePosition)
                ' The first tip shown while oCurConf.tipLoaded is False is hidden and shown a
                ' second time at the same spot. The flag is then set, so every later tip is shown
                ' only once.
                If Not DRForm.oCurConf.tipLoaded Then
                    DRForm.oCurConf.tipLoaded = True
                    DRForm.reminderTip.Hide(DRForm)
                    DRForm.reminderTip.Show(reminderToShow, DRForm, Control.MousePosition)
                End If
            Else
                DRForm.reminderTip.Show(DRForm.oCurConf.programLanguage.curLanguage.reminderDeactivated, DRForm, Control.MousePosition)
                If Not DRForm.oCurConf.tipLoaded Then
                    DRForm.oCurConf.tipLoaded = True
                    DRForm.reminderTip.Hide(DRForm)
                    DRForm.reminderTip.Show(DRForm.oCurConf.programLanguage.curLanguage.reminderDeactivated, DRForm, Control.MousePosition)
                End If
            End If
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub

    Private Sub lblDate1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate1.MouseHover
        reminderStatus(0)
    End Sub

    ''' <summary>
    ''' Restores the resting text colour set in reminderStatus and hides the tooltip. Each label has
    ''' its own copy of this handler.
    ''' </summary>
    Private Sub lblDate1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate1.MouseLeave
        Try
            lblDate1.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub
    Private Sub lblDate2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate2.MouseHover
        reminderStatus(1)
    End Sub

    Private Sub lblDate2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate2.MouseLeave
        Try
            lblDate2.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate3.MouseHover
        reminderStatus(2)
    End Sub

    Private Sub lblDate3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate3.MouseLeave
        Try
            lblDate3.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate4.MouseHover
        reminderStatus(3)
    End Sub

    Private Sub lblDate4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate4.MouseLeave
        Try
            lblDate4.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate5.MouseHover
        reminderStatus(4)
    End Sub

    Private Sub lblDate5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate5.MouseLeave
        Try
            lblDate5.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate6.MouseHover
        reminderStatus(5)
    End Sub

    Private Sub lblDate6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate6.MouseLeave
        Try
            lblDate6.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate7.MouseHover
        reminderStatus(6)
    End Sub

    Private Sub lblDate7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate7.MouseLeave
        Try
            lblDate7.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate8_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate8.MouseHover
        reminderStatus(7)
    End Sub

    Private Sub lblDate8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate8.MouseLeave
        Try
            lblDate8.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate9_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate9.MouseHover
        reminderStatus(8)
    End Sub

    Private Sub lblDate9_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate9.MouseLeave
        Try
            lblDate9.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub lblDate10_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate10.MouseHover
        reminderStatus(9)
    End Sub

    Private Sub lblDate10_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDate10.MouseLeave
        Try
            lblDate10.ForeColor = Color.FromName(forGroundColor)
            DRForm.reminderTip.Hide(DRForm)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    ''' <summary>
    ''' A press on the day number, not on a label, switches off the reminder actions so only Add
    ''' stays usable. curSelectedID keeps its old value.
    ''' </summary>
    Private Sub dayNumberBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dayNumberBox.MouseDown
        Try
            enableMenues(False)
            listMenu.RightToLeft = RightToLeft.No
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected reminder through the table adapter. The number it returns is shown
    ''' before the localized "deleted" text, and the data is then reloaded.
    ''' </summary>
    Private Sub deleteRecord()

        Dim deletedNumber As Integer = 0
        Try
            deletedNumber = DRForm.ReminderTA.deletePermanently(curSelectedID)
            enableMenues(False)
            DRForm.generalMessage(deletedNumber.ToString & DRForm.oCurConf.programLanguage.curLanguage.recDeleted, Nothing, 2000, False, True)
            DRForm.refreshReminderTA()
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub


    ''' <summary>
    ''' activateIt is the new Active state and chooses which message is shown. A count of zero
    ''' shows no message, but the table is still reloaded.
    ''' </summary>
    Private Sub deActivateReminder(ByVal activateIt As Boolean)
        Dim deActivateNumber As Integer = 0
        Try
            ' activateIt is passed as the new Active value and curSelectedID picks the row; the
            ' number returned is the count of rows changed.
            deActivateNumber = DRForm.ReminderTA.deactivatebyID(activateIt, curSelectedID)
            enableMenues(False)
            If deActivateNumber > 0 Then
                If activateIt Then
                    DRForm.generalMessage(deActivateNumber.ToString & DRForm.oCurConf.programLanguage.curLanguage.recActivated, Nothing, 2000, False, True)
                Else
                    DRForm.generalMessage(deActivateNumber.ToString & DRForm.oCurConf.programLanguage.curLanguage.recDeActivated, Nothing, 2000, False, True)
                End If
            End If
            DRForm.refreshReminderTA()
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Reads aloud the text of the last pressed reminder. inSpeech is filled from listTable before
    ''' startReadThread is called.
    ''' </summary>
    Private Sub PlayReminderToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlayReminderToolStripMenuItem1.Click
        Try
            DRForm.inSpeech = DRForm.listTable.FindByReminderID(curSelectedID).Item("reminder").ToString
            DRForm.startReadThread()
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
       
    End Sub

    ''' <summary>
    ''' Loads the reminder text and phone number into inSpeech and curReminder, and only then calls
    ''' makeCall.
    ''' </summary>
    Private Sub PlayOnPhoneToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlayOnPhoneToolStripMenuItem1.Click

        Try
            DRForm.inSpeech = DRForm.listTable.FindByReminderID(curSelectedID).Item("reminder").ToString
            DRForm.oCurConf.curReminder.listReminder = DRForm.listTable.FindByReminderID(curSelectedID).Item("reminder").ToString
            DRForm.oCurConf.curReminder.listPhoneNumber = DRForm.listTable.FindByReminderID(curSelectedID).Item("cellNumber")
            DRForm.makeCall()
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    
    End Sub

    Private Sub DeactivateReminderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeactivateReminderToolStripMenuItem.Click
        deActivateReminder(False)
    End Sub

    Private Sub ActivateReminderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivateReminderToolStripMenuItem.Click
        deActivateReminder(True)
    End Sub

    Private Sub DeleteReminderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteReminderToolStripMenuItem.Click
        deleteRecord()
    End Sub
	
    ''' <summary>
    ''' Adds a reminder on this cell's day. fromCalendar and selDate are set first; selDate is built
    ''' from the calendar's month and the day number, so for day 14 of the shown month it is the
    ''' 14th. The empty editRecord is then opened in the editor.
    ''' </summary>
    Private Sub AddReminderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddReminderToolStripMenuItem.Click
        Try
            DRForm.oCurConf.fromCalendar = True
            DRForm.oCurConf.selDate = New Date(DRForm.oCurConf.calendarDate.Year, DRForm.oCurConf.calendarDate.Month, CInt(dayNumberBox.Text))

            DRForm.toEditReminder(editRecord, False)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
      
    End Sub
    ''' <summary>
    ''' Copies the selected reminder's row into a new record and opens the editor with it. Text
    ''' columns are taken as strings, onCell and VoiceSMS are turned into Booleans, and tries and
    ''' tryInterval are turned back into enum values.
    ''' </summary>
    Private Sub editRecords()
        Dim readRecord As New curConf.aRecord()
        Dim index As Integer = 0
        Try
            With readRecord
                .owner = DRForm.listTable.FindByReminderID(curSelectedID).Item("Participant").ToString
                .laFecha = DRForm.listTable.FindByReminderID(curSelectedID).Item("laFecha").ToString
                .theTime = DRForm.listTable.FindByReminderID(curSelectedID).Item("Hora").ToString
                ' selDate is set to the reminder's own date before the editor opens.
                DRForm.oCurConf.selDate = Date.Parse(.laFecha)
                Dim tries As String = DRForm.listTable.FindByReminderID(curSelectedID).Item("tries").ToString
                Dim interval As String = DRForm.listTable.FindByReminderID(curSelectedID).Item("tryInterval").ToString

                ' tries is stored as the enum's value. This scans values 0 to 5 for the
                ' matching number; if none matches, theTries keeps its default.
                While index <= curConf.Tries.Permanent
                    If CStr(index) = tries Then
                        .theTries = index
                        Exit While
                    End If
                    index += 1
                End While
                ' index is reset so the interval scan starts at 0 again.
                index = 0
                ' Same scan for tryInterval, from 0 up to the value of Yearly. For example, a
                ' stored "2" sets Intervals to 2; no match leaves Intervals at its default.
                While index <= curConf.tryInterval.Yearly
                    If CStr(index) = interval Then
                        .Intervals = index
                        Exit While
                    End If
                    index += 1
                End While
                .onCell = Boolean.Parse(DRForm.listTable.FindByReminderID(curSelectedID).Item("onCell").ToString)
                .VoiceSMS = Boolean.Parse(DRForm.listTable.FindByReminderID(curSelectedID).Item("VoiceSMS").ToString)
                .cellNumber = DRForm.listTable.FindByReminderID(curSelectedID).Item("CellNumber").ToString
                .reminderID = curSelectedID
                .reminder = DRForm.listTable.FindByReminderID(curSelectedID).Item("Reminder").ToString
                .type = DRForm.listTable.FindByReminderID(curSelectedID).Item("ReminderType").ToString
            End With
            DRForm.toEditReminder(readRecord, False)
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub


    Private Sub EditReminderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditReminderToolStripMenuItem.Click
        editRecords()
    End Sub
	
    ''' <summary>
    ''' Changes only the time of the selected reminder. The label's current text is parsed as the
    ''' starting time, and frmTimes opens modally at the mouse. After it closes,
    ''' oCurConf.selectedTime is written both to the label and to the database through changeTime,
    ''' and the data is reloaded.
    ''' </summary>
    Private Sub UpdateTimeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdateTimeToolStripMenuItem.Click
        Try
            Dim curTime As New curConf.laHora
            ' curSelectedField finds the label and curSelectedID finds the row; both were set by
            ' the same MouseDown, so they refer to the same reminder.
            curTime.unaHora = Date.Parse(fieldsArr(curSelectedField).Text)
            Dim popuptime As New frmTimes(DRForm.oCurConf, curTime)
            popuptime.Top = Control.MousePosition.Y
            popuptime.Left = DRForm.estimateX(Control.MousePosition.X, popuptime.Width)
            popuptime.ShowDialog()
            fieldsArr(curSelectedField).Text = DRForm.oCurConf.selectedTime
            DRForm.ReminderTA.changeTime(DRForm.oCurConf.selectedTime, curSelectedID)
            DRForm.refreshReminderTA()
            popuptime = Nothing
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
       
    End Sub


    ''' <summary>
    ''' Sets the menu captions from the given language object. The captions are set only when this
    ''' method is called.
    ''' </summary>
    Public Sub changeLanguage(ByVal curLanguage As language.dLanguage)

        Try
            AddReminderToolStripMenuItem.Text = curLanguage.mnuAddReminder
            EditReminderToolStripMenuItem.Text = curLanguage.mnuEditReminder
            UpdateTimeToolStripMenuItem.Text = curLanguage.mnuUpdateTime
            ActivateReminderToolStripMenuItem.Text = curLanguage.mnuActivate
            DeactivateReminderToolStripMenuItem.Text = curLanguage.mnuDeactivate
            DeleteReminderToolStripMenuItem.Text = curLanguage.mnuDelete
            PlayReminderToolStripMenuItem1.Text = curLanguage.mnuPlayReminder
            PlayOnPhoneToolStripMenuItem1.Text = curLanguage.mnuPlayonPhone
        Catch ex As Exception
            If DRForm.oCurConf.dbg Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub


End Class
