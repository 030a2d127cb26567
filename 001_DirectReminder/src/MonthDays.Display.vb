' A month-calendar user control that lays out one month and lets a reminder be dropped onto a day
' label to move it to that date. displayMonth stores the requested date in curFecha and calls
' proccessDays. proccessDays puts the previous month's length and day 1's weekday offsets into
' shared fields, then calls prepareMonth. Each drop handler combines curFecha's year and month
' with the target label's day number, passes that date and the dropped reminder number to
' DRForm.ReminderTA.changeDate, then refreshes and hides the wrapper. Every method and handler
' swallows its own exceptions.
Imports System.Threading

Partial Public Class MonthDays
    Inherits System.Windows.Forms.UserControl

    Dim highLightColor As String = "orange"
    Dim deselectColor As String = "InactiveCaptionText"
    Dim selectColor As String = "InactiveCaption"

    ''' <summary>
    ''' An upper bound of 42 gives 43 slots, indices 0 through 42.
    ''' </summary>
    Dim fieldArr(42) As Label
    Dim selectedIndex As Integer = 0

    ''' <summary>
    ''' In every case proccessDays sets indexforward to 0 and indexBackward to initialWeekDayIndex
    ''' minus 1.
    ''' </summary>
    Dim indexforward As Integer = 0
    Dim indexBackward As Integer = 0
    ''' <summary>
    ''' This is day 1's weekday on a Monday 1 to Sunday 7 scale, so indexBackward counts the days
    ''' from Monday up to day 1, from 0 to 6.
    ''' </summary>
    Dim initialWeekDayIndex As Integer = 0
    ''' <summary>
    ''' Holds the length of the month before curFecha's month, wrapping from January back to
    ''' December of the prior year.
    ''' </summary>
    Dim daysOnPrevMonth As Integer = 0

#Region "Display Functions"
    ''' <summary>
    ''' Runs as part of displayMonth, on the UI thread that owns the labels it fills.
    ''' </summary>
    Private Sub proccessDays()
        ' Any exception, including one from prepareMonth, ends the method silently. If no case
        ' matches, the offset fields keep the values from the previous call.
        Try


            ' Month - 1 would be 0 in January, which DaysInMonth rejects, so the year steps back
            ' and month 12 is used. For January of year Y this gives DaysInMonth(Y - 1, 12) = 31.
            If curFecha.Month = 1 Then
                daysOnPrevMonth = Date.DaysInMonth(curFecha.Year - 1, 12)
            Else
                daysOnPrevMonth = Date.DaysInMonth(curFecha.Year, curFecha.Month - 1)
            End If

            lblDisplayMonth.Text = DRForm.oCurConf.programLanguage.selectMonth(curFecha.Month)

            ' From day 7 on, Day - DayOfWeek is at least 7 - 6 = 1. The Mod below then stays in 0
            ' to 6 and every case is reachable. For earlier days the difference can go negative
            ' and VB's Mod would return a negative value that no case matches.
            If curFecha.Day >= 7 Then
                With curFecha
                    ' The remainder r tells which weekday day 1 falls on: r = 0 means Monday, r =
                    ' 1 means Sunday, and r = 2 to 6 walk back from Saturday. For example, day 15
                    ' falling on a Wednesday (DayOfWeek 3) gives (15 - 3) Mod 7 = 5. Case 5 then
                    ' makes day 1 a Wednesday, with initialWeekDayIndex 3 and indexBackward 2.
                    Select Case (.Day - CInt(.DayOfWeek)) Mod 7
                        Case 0
                            indexforward = 0
                            indexBackward = 0
                            initialWeekDayIndex = 1
                            prepareMonth()
                        Case 1
                            indexforward = 0
                            indexBackward = 6
                            initialWeekDayIndex = 7
                            prepareMonth()
                        Case 2
                            indexforward = 0
                            indexBackward = 5
                            initialWeekDayIndex = 6
                            prepareMonth()
                        Case 3
                            indexforward = 0
                            indexBackward = 4
                            initialWeekDayIndex = 5
                            prepareMonth()
                        Case 4
                            indexforward = 0
                            indexBackward = 3
                            initialWeekDayIndex = 4
                            prepareMonth()
                        Case 5
                            indexforward = 0
                            indexBackward = 2
                            initialWeekDayIndex = 3
                            prepareMonth()
                        Case 6
                            indexforward = 0
                            indexBackward = 1
                            initialWeekDayIndex = 2
                            prepareMonth()
                    End Select
                End With
            Else
                With curFecha
                    ' Here the selector is mapped as follows: 1 gives index 1, 0 gives index 7,
                    ' and 2 to 6 keep their own value. indexBackward is again one less than the
                    ' index. Any selector outside 0 to 6 matches nothing, and prepareMonth is not
                    ' called.
                    Select Case curConf.daysOfWeek(CInt(.DayOfWeek), .Day) - 1
                        Case 1
                            indexforward = 0
                            indexBackward = 0
                            initialWeekDayIndex = 1
                            prepareMonth()
                        Case 0
                            indexforward = 0
                            indexBackward = 6
                            initialWeekDayIndex = 7
                            prepareMonth()
                        Case 6
                            indexforward = 0
                            indexBackward = 5
                            initialWeekDayIndex = 6
                            prepareMonth()
                        Case 5
                            indexforward = 0
                            indexBackward = 4
                            initialWeekDayIndex = 5
                            prepareMonth()
                        Case 4
                            indexforward = 0
                            indexBackward = 3
                            initialWeekDayIndex = 4
                            prepareMonth()
                        Case 3
                            indexforward = 0
                            indexBackward = 2
                            initialWeekDayIndex = 3
                            prepareMonth()
                        Case 2
                            indexforward = 0
                            indexBackward = 1
                            initialWeekDayIndex = 2
                            prepareMonth()
                    End Select
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid before it returns, on the caller's thread (the UI thread that owns the
    ''' labels), so a second call finds the first one done.
    ''' </summary>
    Public Sub displayMonth(ByVal sentDate As Date)
        Try
            ' curFecha must be set before proccessDays, which reads only curFecha. The drop
            ' handlers later take its year and month, so the last month displayed decides the date
            ' a drop produces.
            curFecha = sentDate

            proccessDays()

        Catch ex As Exception
        End Try
    End Sub

#End Region

    Public Sub New()
        ' If InitializeComponent throws, initializeFields is skipped and the constructor still
        ' returns a control. Later calls then see those fields unset.
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            'set controls on form, before any displayMonth needs them
            initializeFields()
        Catch ex As Exception
        End Try

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub lblDay1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay1.DragDrop
        Try
            ' The date is made from curFecha's year and month and the label's day, and
            ' ToShortDateString writes it in the current culture. The drag text must convert with
            ' CInt to the reminder's number. If the label text or the payload does not convert,
            ' the Catch ends the drop with nothing changed.
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay1.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            ' The steps run in order. If changeDate throws, neither the refresh nor the Hide runs,
            ' and the wrapper stays visible.
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay1.DragEnter
        Try
            ' The resetColor argument is the label number minus one, and it runs on every enter
            ' whatever the payload holds.
            resetColor(0)
            ' Without text data the effect stays None. Windows Forms then does not raise DragDrop
            ' on this label, so a non-text drag can never reach the conversions in the drop
            ' handler.
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay2.DragDrop
        Try
            ' This reads lblDay2's own text rather than the sender, so each drop handler is tied
            ' to its label only through its Handles clause. If the text is a valid number but too
            ' large for the month, such as 31 in a 30-day month, New Date throws and the Catch
            ' skips the refresh and Hide.
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay2.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay2.DragEnter
        Try
            ' The indices run 0 through 11 for lblDay1 through lblDay12, one per handler pair.
            resetColor(1)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay3.DragDrop
        Try
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay3.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay3.DragEnter
        Try
            resetColor(2)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay4.DragDrop
        Try
            ' CInt rounds a decimal payload instead of failing, using round-half-to-even. For
            ' example, "7.5" becomes reminder 8 and "6.5" becomes 6.
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay4.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay4.DragEnter
        Try
            resetColor(3)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay5_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay5.DragDrop
        Try
            ' Only curFecha's year and month are kept. A drop on a label showing 5 while curFecha
            ' is the 20th gives day 5 of that same month.
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay5.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay5_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay5.DragEnter
        Try
            resetColor(4)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay6_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay6.DragDrop
        Try
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay6.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay6.DragEnter
        Try
            resetColor(5)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay7_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay7.DragDrop
        Try
            ' The label text is converted at drop time, not when the grid was drawn, so whatever
            ' text the label holds when the drop happens decides the day.
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay7.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay7_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay7.DragEnter
        Try
            resetColor(6)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay8_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay8.DragDrop
        Try
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay8.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay8_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay8.DragEnter
        Try
            ' The index here is 7 because this is the eighth label.
            resetColor(7)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay9_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay9.DragDrop
        Try
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay9.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay9_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay9.DragEnter
        Try
            resetColor(8)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay10_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay10.DragDrop
        Try
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay10.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay10_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay10.DragEnter
        Try
            resetColor(9)
            ' Copy is the only effect ever offered, so the drag source sees a copy even though
            ' changeDate moves the reminder's date.
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay11_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay11.DragDrop
        Try
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay11.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay11_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay11.DragEnter
        Try
            resetColor(10)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay12_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay12.DragDrop
        Try
            ' lblDay12 follows the same date-building path as the other labels, with its own text
            ' as the day number.
            Me.DRForm.ReminderTA.changeDate(New Date(curFecha.Year, curFecha.Month, CInt(lblDay12.Text)).ToShortDateString, CInt(e.Data.GetData(DataFormats.Text).ToString))
            Me.DRForm.refreshReminderTA()
            Me.wrapper.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblDay12_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lblDay12.DragEnter
        Try
            ' The index here is 11, the last one set by these handlers.
            resetColor(11)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
