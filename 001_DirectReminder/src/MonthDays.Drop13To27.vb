Partial Public Class MonthDays
    Inherits System.Windows.Forms.UserControl

    ' Holds the class contining this one

    Private Sub lblDay13_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay13.DragDrop
        ' Every exception from the three steps is caught here and no message appears. Dragged text
        ' that CInt cannot convert, a DRForm or wrapper left as Nothing, or a label with no day
        ' of the month all end in this Catch. If the failure comes before Hide, the reminder list is not
        ' reloaded and the popup stays open.
        Try
            ' The date is made from curFecha's year and month and the label's day, whatever the
            ' culture's date order: month 3 and a label showing 15 give March 15. Only Month and
            ' Year of curFecha are used. The day comes from the label's Text, not from its name.
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay13.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            ' The list is reloaded only after changeDate, so it shows the new day. Hide comes last
            ' so that a failure in either earlier step leaves the calendar visible.
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            ' The condition is the constant False, so this message box never shows.
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The resetColor argument is always one less than the number in the label's name: 12 for
    ''' lblDay13, up to 26 for lblDay27. A new cell handler must keep that offset.
    ''' </summary>
    Private Sub lblDay13_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay13.DragEnter
        ' resetColor runs before the text check, so the cell is highlighted even for a drag that
        ' carries no text. Only text drags are given the Copy effect here. A drag without text is
        ' given no effect, so the drop is refused.
        Try
            'Set custom color for drop location
            resetColor(12)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same steps and order as lblDay13_DragDrop, with lblDay14's text as the day.
    ''' </summary>
    Private Sub lblDay14_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay14.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay14.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The argument is 13, one less than this cell's day.
    ''' </summary>
    Private Sub lblDay14_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay14.DragEnter
        Try
            'Set custom color for drop location
            resetColor(13)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay15_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay15.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay15.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay15_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay15.DragEnter
        Try
            'Set custom color for drop location
            resetColor(14)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay16_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay16.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay16.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This Catch has no message box at all. The outcome matches the other handlers: the exception
    ''' is dropped and the drag goes on.
    ''' </summary>
    Private Sub lblDay16_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay16.DragEnter
        Try
            'Set custom color for drop location
            resetColor(15)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The day comes from lblDay17.Text. If that text holds no valid day for the month, New Date
    ''' throws and the reminder is left unchanged.
    ''' </summary>
    Private Sub lblDay17_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay17.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay17.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This is the same as lblDay16_DragEnter. An exception in resetColor or the text check is
    ''' dropped without a message.
    ''' </summary>
    Private Sub lblDay17_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay17.DragEnter
        Try
            'Set custom color for drop location
            resetColor(16)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay18_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay18.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay18.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay18_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay18.DragEnter
        Try
            'Set custom color for drop location
            resetColor(17)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay19_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay19.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay19.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay19_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay19.DragEnter
        Try
            'Set custom color for drop location
            resetColor(18)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay20_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay20.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay20.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay20_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay20.DragEnter
        Try
            'Set custom color for drop location
            resetColor(19)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay21_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay21.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay21.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay21_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay21.DragEnter
        Try
            'Set custom color for drop location
            resetColor(20)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay22_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay22.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay22.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay22_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay22.DragEnter
        Try
            'Set custom color for drop location
            resetColor(21)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay23_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay23.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay23.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay23_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay23.DragEnter
        Try
            'Set custom color for drop location
            resetColor(22)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay24_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay24.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay24.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay24_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay24.DragEnter
        Try
            'Set custom color for drop location
            resetColor(23)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay25_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay25.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay25.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay25_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay25.DragEnter
        Try
            'Set custom color for drop location
            resetColor(24)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    Private Sub lblDay26_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay26.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay26.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    Private Sub lblDay26_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay26.DragEnter
        Try
            'Set custom color for drop location
            resetColor(25)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This is the last cell handled in this file. A month's days 28 to 31 are not covered by any
    ''' handler here.
    ''' </summary>
    Private Sub lblDay27_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay27.DragDrop
        Try
            DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay27.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            DRForm.refreshReminderTA()
            wrapper.Hide()
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString())
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The argument is 26, one less than this cell's day, following the same offset as the other
    ''' cells.
    ''' </summary>
    Private Sub lblDay27_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay27.DragEnter
        Try
            'Set custom color for drop location
            resetColor(26)
            'Check that drop object is text
            If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then
                'Make drop visible
                e.Effect = System.Windows.Forms.DragDropEffects.Copy
            End If
        Catch ex As Exception
            If (False) Then
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

End Class
