' Turns pointer actions on the calendar's day labels into reminder changes. Dropping text on one
' of lblDay28 to lblDay41 converts that text to an integer. It passes that integer to
' DRForm.ReminderTA.changeDate, together with a date built from curFecha's year and month and the
' label's day text, then reloads through DRForm.refreshReminderTA and hides wrapper. Clicking any
' of lblDay1 to lblDay41 goes through addRec, which sets DRForm.oCurConf's selected date and opens
' frmEditReminder as a modal dialog. Hovering over or dragging onto a label calls resetColor,
' which keeps one highlighted label in fieldArr, tracked by selectedIndex, with lblDayN at index N
' minus one. Every path ends in a Try that swallows exceptions, so a failure stops at the failing
' step and leaves the later steps undone.
Partial Public Class MonthDays
    Inherits System.Windows.Forms.UserControl

    'This variable is done to have the calendar point to the correct calendar if there are
    'two calendars in the same visual studio, for example here with the tabCal and the "big" calendar
    'frmDirectReminder as the main that launches the MonthDays component is always referred to as DRForm.

    ''' <summary>
    ''' The drop date is made from curFecha's year and month and the label's day: month 3, label
    ''' "28" and year 2024 give March 28, 2024, written in the current culture's short form. The
    ''' dropped text must convert with CInt. Any exception in this handler is swallowed, so nothing
    ''' is saved, refreshed or hidden.
    ''' </summary>
    Private Sub lblDay28_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay28.DragDrop
        ' The date is built before the dropped text is converted, so a bad day stops the handler
        ' before CInt ever reads the drag data. For example, label text "31" with curFecha in
        ' April makes New Date throw. The Catch swallows it, and changeDate, the refresh and the
        ' Hide are all skipped.
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay28.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            ' The refresh runs only after changeDate has returned, so the reloaded reminders
            ' already carry the new date.
            DRForm.refreshReminderTA()
            ' Hide comes last, so wrapper disappears only when both the save and the refresh
            ' succeeded. After any failure it stays on screen.
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay28 highlights fieldArr(27), the same index its MouseHover handler uses, so dragging
    ''' onto a label and resting on it look the same.
    ''' </summary>
    Private Sub lblDay28_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay28.DragEnter
        Try
            ' The highlight happens before the data check, so the label turns orange even when the
            ' drag carries no text and cannot be dropped.
            resetColor(27)
            ' Only text data gets the Copy effect. For other formats the effect is left as it
            ' arrived, so this label does not offer a copy for them.
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The date and the dropped text are handled as for lblDay28. With curFecha in February 2023
    ''' and text "29", New Date throws, because 2023 is not a leap year, and no change is saved.
    ''' </summary>
    Private Sub lblDay29_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay29.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay29.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            ' The reload follows the save so that the calendar shows the reminder under its new
            ' day before wrapper is hidden.
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay29 maps to fieldArr(28): label number 29 minus one.
    ''' </summary>
    Private Sub lblDay29_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay29.DragEnter
        Try
            resetColor(28)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Text "30" fails for any February, since New Date rejects day 30 there. The exception ends
    ''' the handler silently, with nothing saved.
    ''' </summary>
    Private Sub lblDay30_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay30.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay30.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            ' If changeDate or the refresh throws, this line is never reached, and wrapper stays
            ' visible after the failed drop.
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay30 maps to fieldArr(29).
    ''' </summary>
    Private Sub lblDay30_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay30.DragEnter
        Try
            resetColor(29)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Day 31 is rejected in 30-day months. For example, curFecha in June with text "31" throws
    ''' inside New Date and nothing is saved.
    ''' </summary>
    Private Sub lblDay31_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay31.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay31.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay31 maps to fieldArr(30).
    ''' </summary>
    Private Sub lblDay31_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay31.DragEnter
        Try
            resetColor(30)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The date uses the label's text, not its number. If lblDay32 shows "2" and curFecha is in
    ''' March 2024, the saved date is March 2, 2024, always inside curFecha's month.
    ''' </summary>
    Private Sub lblDay32_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay32.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay32.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            ' The refresh goes through DRForm, so any view that reads DRForm's reminder data is
            ' reloaded, not only this control.
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay32 maps to fieldArr(31).
    ''' </summary>
    Private Sub lblDay32_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay32.DragEnter
        Try
            resetColor(31)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty label text makes CInt throw before the date exists, so a drop on a blank day saves
    ''' nothing.
    ''' </summary>
    Private Sub lblDay33_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay33.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay33.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            ' Hiding wrapper here ends the drag session from the user's side. It happens only on
            ' success.
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay33 maps to fieldArr(32).
    ''' </summary>
    Private Sub lblDay33_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay33.DragEnter
        Try
            resetColor(32)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The date is passed to changeDate as a string from ToShortDateString, so its layout follows
    ''' the current culture. For example, March 5, 2024 comes out day-first in some cultures and
    ''' month-first in others.
    ''' </summary>
    Private Sub lblDay34_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay34.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay34.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay34 maps to fieldArr(33).
    ''' </summary>
    Private Sub lblDay34_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay34.DragEnter
        Try
            resetColor(33)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same chain as the other drop handlers: date from curFecha plus the label's day text, then
    ''' changeDate, then refresh, then hide.
    ''' </summary>
    Private Sub lblDay35_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay35.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay35.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay35 maps to fieldArr(34).
    ''' </summary>
    Private Sub lblDay35_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay35.DragEnter
        Try
            resetColor(34)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If lblDay36 shows "10" while curFecha is in November 2024, the date sent is November 10,
    ''' 2024.
    ''' </summary>
    Private Sub lblDay36_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay36.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay36.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay36 maps to fieldArr(35).
    ''' </summary>
    Private Sub lblDay36_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay36.DragEnter
        Try
            resetColor(35)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The dropped text is read with GetData(DataFormats.Text), which is the same format DragEnter
    ''' checks before offering Copy.
    ''' </summary>
    Private Sub lblDay37_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay37.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay37.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay37 maps to fieldArr(36).
    ''' </summary>
    Private Sub lblDay37_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay37.DragEnter
        Try
            resetColor(36)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any exception from changeDate itself is swallowed too, so a failed save gives no message and
    ''' leaves wrapper shown.
    ''' </summary>
    Private Sub lblDay38_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay38.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay38.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay38 maps to fieldArr(37).
    ''' </summary>
    Private Sub lblDay38_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay38.DragEnter
        Try
            resetColor(37)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' With text "14" and curFecha in January 2025, the saved date is January 14, 2025.
    ''' </summary>
    Private Sub lblDay39_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay39.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay39.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay39 maps to fieldArr(38).
    ''' </summary>
    Private Sub lblDay39_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay39.DragEnter
        Try
            resetColor(38)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The label's day text and curFecha together fix the date. curFecha's day plays no part.
    ''' </summary>
    Private Sub lblDay40_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay40.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay40.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay40 maps to fieldArr(39).
    ''' </summary>
    Private Sub lblDay40_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay40.DragEnter
        Try
            resetColor(39)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' lblDay41 is the last drop target. Its date is built exactly as for lblDay28.
    ''' </summary>
    Private Sub lblDay41_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay41.DragDrop
        Try
            'save the change in DB
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay41.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' lblDay41 maps to fieldArr(40), the highest index used, so fieldArr needs at least 41 entries
    ''' for this highlight to work.
    ''' </summary>
    Private Sub lblDay41_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay41.DragEnter
        Try
            resetColor(40)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both hover and DragEnter call this with the label number minus one. It returns True on every
    ''' path, so a caller cannot tell whether the highlight was applied.
    ''' </summary>
    Private Function resetColor(ByVal newIndex As Integer) As Boolean
        'The return boolean was created so that resetColor could be used in the "OR" condition in do while
        'unused, as the method proved to be too slow and the design had to be changed to fix the quick DragEnter-DragLeave events

        Try
            ' Restoring the old label first needs selectedIndex to be a valid fieldArr index. If
            ' it is not, the exception goes to the Catch before selectedIndex changes, and the new
            ' label is not highlighted.
            fieldArr(selectedIndex).ForeColor = lblForeColor
            fieldArr(selectedIndex).BackColor = lblBackColor
            ' This is set before the new label is coloured. If colouring fails, selectedIndex
            ' still holds newIndex, and the next highlight restores that label.
            selectedIndex = newIndex
            ' For example, resetColor(27) after resetColor(26) gives fieldArr(26) back
            ' lblForeColor and lblBackColor, then paints fieldArr(27) AliceBlue on DarkOrange.
            fieldArr(selectedIndex).ForeColor = Color.AliceBlue
            fieldArr(selectedIndex).BackColor = Color.DarkOrange
            ' tmrAutoClose is disabled on every successful highlight, so each hover over or drag
            ' onto a day stops that timer.
            wrapper.tmrAutoClose.Enabled = False
            Return True
        Catch ex As Exception
            ' The Catch also returns True, matching the success path.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' inday is a label's day-of-month text. It makes a date with curFecha's month and year, as a
    ''' drop does.
    ''' </summary>
    Private Sub addRec(ByVal inday As String)
        ' The record and the dialog are created before the day text is converted. A non-numeric or
        ' empty inday throws at CInt, so ShowDialog is never reached and wrapper stays visible.
        Try
            ' The new aRecord, built from Nothing, is handed to frmEditReminder as the record it
            ' works on.
            Dim newRec As New curConf.aRecord(Nothing)
            Dim rForm As New frmEditReminder(DRForm, newRec)
            ' inday "15" with curFecha in March 2024 sets selDate to March 15, 2024, kept as a
            ' Date rather than the short date string a drop uses.
            DRForm.oCurConf.selDate = New Date(curFecha.Year, curFecha.Month, CInt(inday))
            ' Both selDate and fromCalendar are set before ShowDialog, so they are already on
            ' DRForm.oCurConf while the modal dialog runs.
            DRForm.oCurConf.fromCalendar = True

            ' ShowDialog blocks until the dialog closes, so the Dispose and the Hide below run
            ' only afterwards.
            rForm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' explicitly.
            rForm.Dispose()
            newRec = Nothing
            ' wrapper is hidden after the dialog closes, whether the user saved or cancelled.
            wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every lblDayN_Click passes its own label's text to addRec, so the day used is whatever the
    ''' label shows, not N.
    ''' </summary>
    Private Sub lblDay1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay1.Click
        ' The day comes from the label clicked, whichever label the pointer last rested on.
        addRec(lblDay1.Text)
    End Sub

    ''' <summary>
    ''' Hover highlights the label through selectedIndex; lblDay1 is index 0.
    ''' </summary>
    Private Sub lblDay1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay1.MouseHover
        resetColor(0)
    End Sub

    Private Sub lblDay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay2.Click
        addRec(lblDay2.Text)
    End Sub

    Private Sub lblDay2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay2.MouseHover
        resetColor(1)
    End Sub

    Private Sub lblDay3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay3.Click
        addRec(lblDay3.Text)
    End Sub

    Private Sub lblDay3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay3.MouseHover
        resetColor(2)
    End Sub

    Private Sub lblDay4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay4.Click
        addRec(lblDay4.Text)
    End Sub

    Private Sub lblDay4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay4.MouseHover
        resetColor(3)
    End Sub

    Private Sub lblDay5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay5.Click
        addRec(lblDay5.Text)
    End Sub

    Private Sub lblDay5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay5.MouseHover
        resetColor(4)
    End Sub

    Private Sub lblDay6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay6.Click
        addRec(lblDay6.Text)
    End Sub

    Private Sub lblDay6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay6.MouseHover
        resetColor(5)
    End Sub

    Private Sub lblDay7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay7.Click
        addRec(lblDay7.Text)
    End Sub

    Private Sub lblDay7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay7.MouseHover
        resetColor(6)
    End Sub

    Private Sub lblDay8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay8.Click
        addRec(lblDay8.Text)
    End Sub

    Private Sub lblDay8_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay8.MouseHover
        resetColor(7)
    End Sub

    Private Sub lblDay9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay9.Click
        addRec(lblDay9.Text)
    End Sub

    Private Sub lblDay9_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay9.MouseHover
        resetColor(8)
    End Sub

    ''' <summary>
    ''' lblDay10 showing "10" with curFecha in March 2024 opens the dialog with selDate March 10,
    ''' 2024.
    ''' </summary>
    Private Sub lblDay10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay10.Click
        addRec(lblDay10.Text)
    End Sub

    ''' <summary>
    ''' lblDay10 maps to fieldArr(9).
    ''' </summary>
    Private Sub lblDay10_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay10.MouseHover
        resetColor(9)
    End Sub

    Private Sub lblDay11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay11.Click
        addRec(lblDay11.Text)
    End Sub

    Private Sub lblDay11_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay11.MouseHover
        resetColor(10)
    End Sub

    Private Sub lblDay12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay12.Click
        addRec(lblDay12.Text)
    End Sub

    Private Sub lblDay12_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay12.MouseHover
        resetColor(11)
    End Sub

    Private Sub lblDay13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay13.Click
        addRec(lblDay13.Text)
    End Sub

    Private Sub lblDay13_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay13.MouseHover
        resetColor(12)
    End Sub

    Private Sub lblDay14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay14.Click
        addRec(lblDay14.Text)
    End Sub

    Private Sub lblDay14_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay14.MouseHover
        resetColor(13)
    End Sub

    Private Sub lblDay15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay15.Click
        addRec(lblDay15.Text)
    End Sub

    Private Sub lblDay15_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay15.MouseHover
        resetColor(14)
    End Sub

    Private Sub lblDay16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay16.Click
        addRec(lblDay16.Text)
    End Sub

    Private Sub lblDay16_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay16.MouseHover
        resetColor(15)
    End Sub

    Private Sub lblDay17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay17.Click
        addRec(lblDay17.Text)
    End Sub

    Private Sub lblDay17_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay17.MouseHover
        resetColor(16)
    End Sub

    Private Sub lblDay18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay18.Click
        addRec(lblDay18.Text)
    End Sub

    Private Sub lblDay18_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay18.MouseHover
        resetColor(17)
    End Sub

    Private Sub lblDay19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay19.Click
        addRec(lblDay19.Text)
    End Sub

    Private Sub lblDay19_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay19.MouseHover
        resetColor(18)
    End Sub

    Private Sub lblDay20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay20.Click
        addRec(lblDay20.Text)
    End Sub

    Private Sub lblDay20_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay20.MouseHover
        resetColor(19)
    End Sub

    Private Sub lblDay21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay21.Click
        addRec(lblDay21.Text)
    End Sub

    Private Sub lblDay21_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay21.MouseHover
        resetColor(20)
    End Sub

    Private Sub lblDay22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay22.Click
        addRec(lblDay22.Text)
    End Sub

    Private Sub lblDay22_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay22.MouseHover
        resetColor(21)
    End Sub

    Private Sub lblDay23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay23.Click
        addRec(lblDay23.Text)
    End Sub

    Private Sub lblDay23_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay23.MouseHover
        resetColor(22)
    End Sub

    Private Sub lblDay24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay24.Click
        addRec(lblDay24.Text)
    End Sub

    Private Sub lblDay24_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay24.MouseHover
        resetColor(23)
    End Sub

    Private Sub lblDay25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay25.Click
        addRec(lblDay25.Text)
    End Sub

    Private Sub lblDay25_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay25.MouseHover
        resetColor(24)
    End Sub

    Private Sub lblDay26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay26.Click
        addRec(lblDay26.Text)
    End Sub

    Private Sub lblDay26_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay26.MouseHover
        resetColor(25)
    End Sub

    Private Sub lblDay27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay27.Click
        addRec(lblDay27.Text)
    End Sub

    Private Sub lblDay27_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay27.MouseHover
        resetColor(26)
    End Sub

    ''' <summary>
    ''' A click on lblDay28 opens a new reminder for its day, while a text drop on the same label
    ''' moves a reminder there through changeDate.
    ''' </summary>
    Private Sub lblDay28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay28.Click
        addRec(lblDay28.Text)
    End Sub

    ''' <summary>
    ''' This uses the same index, 27, as lblDay28_DragEnter.
    ''' </summary>
    Private Sub lblDay28_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay28.MouseHover
        resetColor(27)
    End Sub

    Private Sub lblDay29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay29.Click
        addRec(lblDay29.Text)
    End Sub

    Private Sub lblDay29_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay29.MouseHover
        resetColor(28)
    End Sub

    Private Sub lblDay30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay30.Click
        addRec(lblDay30.Text)
    End Sub

    Private Sub lblDay30_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay30.MouseHover
        resetColor(29)
    End Sub

    Private Sub lblDay31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay31.Click
        addRec(lblDay31.Text)
    End Sub

    Private Sub lblDay31_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay31.MouseHover
        resetColor(30)
    End Sub

    ''' <summary>
    ''' If lblDay32 shows a small number such as "3", the new reminder still falls in curFecha's
    ''' month, on day 3.
    ''' </summary>
    Private Sub lblDay32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay32.Click
        addRec(lblDay32.Text)
    End Sub

    Private Sub lblDay32_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay32.MouseHover
        resetColor(31)
    End Sub

    Private Sub lblDay33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay33.Click
        addRec(lblDay33.Text)
    End Sub

    Private Sub lblDay33_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay33.MouseHover
        resetColor(32)
    End Sub

    Private Sub lblDay34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay34.Click
        addRec(lblDay34.Text)
    End Sub

    Private Sub lblDay34_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay34.MouseHover
        resetColor(33)
    End Sub

    Private Sub lblDay35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay35.Click
        addRec(lblDay35.Text)
    End Sub

    Private Sub lblDay35_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay35.MouseHover
        resetColor(34)
    End Sub

    Private Sub lblDay36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay36.Click
        addRec(lblDay36.Text)
    End Sub

    Private Sub lblDay36_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay36.MouseHover
        resetColor(35)
    End Sub

    Private Sub lblDay37_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay37.Click
        addRec(lblDay37.Text)
    End Sub

    Private Sub lblDay37_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay37.MouseHover
        resetColor(36)
    End Sub

    Private Sub lblDay38_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay38.Click
        addRec(lblDay38.Text)
    End Sub

    Private Sub lblDay38_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay38.MouseHover
        resetColor(37)
    End Sub

    Private Sub lblDay39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay39.Click
        addRec(lblDay39.Text)
    End Sub

    Private Sub lblDay39_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay39.MouseHover
        resetColor(38)
    End Sub

    Private Sub lblDay40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay40.Click
        addRec(lblDay40.Text)
    End Sub

    Private Sub lblDay40_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay40.MouseHover
        resetColor(39)
    End Sub

    ''' <summary>
    ''' lblDay41 is the last clickable day. Its text goes through the same CInt and New Date checks
    ''' in addRec.
    ''' </summary>
    Private Sub lblDay41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay41.Click
        addRec(lblDay41.Text)
    End Sub

    Private Sub lblDay41_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay41.MouseHover
        ' Index 40 is the top of the range that the handlers pass to resetColor.
        resetColor(40)
    End Sub

End Class
