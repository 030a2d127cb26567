' Fills a 42-cell month grid of day labels for this user control. initializeFields must run first
' so that fieldArr holds the labels that prepareMonth writes to. prepareMonth relies on
' indexBackward, daysOnPrevMonth, initialWeekDayIndex, indexforward and curFecha being set
' beforehand, and it uses those counters up as it goes.
Option Strict On
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Partial Public Class MonthDays
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Puts the 42 labels into fieldArr at indexes 0 to 41, which makes six rows of seven days.
    ''' </summary>
    Private Sub initializeFields()

        Try

            'Create array of month's labelfields
            fieldArr(0) = lblDay1
            fieldArr(1) = lblDay2
            fieldArr(2) = lblDay3
            fieldArr(3) = lblDay4
            fieldArr(4) = lblDay5
            fieldArr(5) = lblDay6
            fieldArr(6) = lblDay7
            fieldArr(7) = lblDay8
            fieldArr(8) = lblDay9
            fieldArr(9) = lblDay10
            fieldArr(10) = lblDay11
            fieldArr(11) = lblDay12
            fieldArr(12) = lblDay13
            fieldArr(13) = lblDay14
            fieldArr(14) = lblDay15
            fieldArr(15) = lblDay16
            fieldArr(16) = lblDay17
            fieldArr(17) = lblDay18
            fieldArr(18) = lblDay19
            fieldArr(19) = lblDay20
            fieldArr(20) = lblDay21
            fieldArr(21) = lblDay22
            fieldArr(22) = lblDay23
            fieldArr(23) = lblDay24
            fieldArr(24) = lblDay25
            fieldArr(25) = lblDay26
            fieldArr(26) = lblDay27
            fieldArr(27) = lblDay28
            fieldArr(28) = lblDay29
            fieldArr(29) = lblDay30
            fieldArr(30) = lblDay31
            fieldArr(31) = lblDay32
            fieldArr(32) = lblDay33
            fieldArr(33) = lblDay34
            fieldArr(34) = lblDay35
            fieldArr(35) = lblDay36
            fieldArr(36) = lblDay37
            fieldArr(37) = lblDay38
            fieldArr(38) = lblDay39
            fieldArr(39) = lblDay40
            fieldArr(40) = lblDay41
            fieldArr(41) = lblDay42


        Catch ex As Exception

            ' The condition is always False, so a caught exception is dropped and no message is
            ' shown.
            If False Then
                MsgBox(ex.ToString)
            End If

        End Try

    End Sub

    Public Sub setDRForm(ByRef inform As frmDirectReminder)

        Try

            ' Stores the passed form in DRForm so other members of this control can reach it.
            DRForm = inform

        Catch ex As Exception

            If False Then
                MsgBox(ex.ToString)
            End If

        End Try

    End Sub

    Private Sub prepareMonth()

        Try

            ' Fills cells from indexBackward down to 0 with previous-month days, counting down and
            ' disabled; with indexBackward 2 and daysOnPrevMonth 31, cells 2, 1 and 0 get 31, 30
            ' and 29.
            While indexBackward >= 0
                fieldArr(indexBackward).Text = CStr(daysOnPrevMonth)
                fieldArr(indexBackward).Enabled = False
                daysOnPrevMonth -= 1
                indexBackward -= 1
            End While

            'Display days of month
            While indexforward < DateTime.DaysInMonth(curFecha.Year, curFecha.Month)
                ' Increments before writing, so if indexforward starts at 0 a 30-day month
                ' starting at cell 3 fills cells 3 to 32 with 1 to 30, enabled.
                indexforward += 1
                fieldArr(initialWeekDayIndex).Text = indexforward.ToString()
                fieldArr(initialWeekDayIndex).Enabled = True
                initialWeekDayIndex += 1
            End While
            ' Resets the counter so the next month's days start again at 1.
            indexforward = 0

            ' Fills the remaining cells up to 41 with next-month days, disabled; following the
            ' example above, cells 33 to 41 get 1 to 9.
            While initialWeekDayIndex <= 41
                indexforward += 1
                fieldArr(initialWeekDayIndex).Text = indexforward.ToString
                fieldArr(initialWeekDayIndex).Enabled = False
                initialWeekDayIndex += 1
            End While

        Catch ex As Exception

            If False Then
                MsgBox(ex.ToString)
            End If

        End Try

    End Sub

End Class
