' Runs the reminder life cycle on the form. A check that remembers the minute it last fired looks
' up a reminder due at the current date and minute, loads its details into oCurConf.curReminder,
' shows a tray balloon and starts the read thread. The user's answer either acknowledges the
' reminder, which deactivates its database row, or counts down its tries and moves it to a later
' free slot through rescheduleInterval, calculateHour and validateReminderDate. curReminder is the
' shared state: its date and time strings key every ReminderTA update, so each path writes to the
' database before replacing curReminder with a fresh record, then reloads through
' refreshReminderTA and arms the endCall timer. The remaining handlers are menu entries for
' adding, editing, activating and deactivating list rows and for playback and calls.
Imports System.Windows
Imports TAPIEXLib
Imports System
Imports System.IO.File
Imports System.IO.StreamWriter
Imports System.String
Imports System.Threading
Imports Microsoft.Office.Interop
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.ComponentModel.ByteConverter
Imports System.Math
Imports Microsoft.Win32
Imports DirectReminder.readHD
Imports DirectReminder.ProgramDS
Imports DirectReminder.ProgramDSTableAdapters
Imports DirectReminder.MytapiNoticeID
Imports System.Media


Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Looks for a reminder due at the current date and minute. When one is found, it loads its
    ''' fields from ReminderTA into oCurConf.curReminder, builds the speech text, shows the balloon
    ''' and starts the read thread. anounceTime runs on every call, whatever the outcome. Any
    ''' exception marks the reminder inactive, so a later call can look again.
    ''' </summary>
    Private Sub anouceReminder()
        Dim aEx As Exception    'Standard exception type
        ' Static, so it keeps its value between calls. It starts at 70, outside the 0-59 range of
        ' Now.Minute, so the first call is never blocked. After a reminder fires it holds that
        ' minute, so calls later in the same minute do not query again.
        Static prevMin As Integer = 70
        Try
            ' A new lookup happens only when no reminder is active and the minute differs from the
            ' last fired one. Example: a reminder fired at 9:15 and was then cleared; a call at
            ' 9:15:40 skips the lookup, and a call at 9:16 queries again.
            If Not oCurConf.curReminder.activeReminder And prevMin <> Now.Minute Then
                ' Every later query and update for this reminder uses these two short strings as
                ' its key, so they must stay unchanged while the reminder is active.
                oCurConf.curReminder.curReminderDate = Now.ToShortDateString
                oCurConf.curReminder.curReminderTime = Now.ToShortTimeString
                oCurConf.curReminder.probeReminder = ReminderTA.anounceReminder(True, oCurConf.curReminder.curReminderDate, oCurConf.curReminder.curReminderTime)
                If oCurConf.curReminder.probeReminder <> Nothing Then
                    ' If a time announcement is being read, it is stopped before the reminder
                    ' takes over.
                    If anouncingTime Then
                        stopRead()
                    End If
                    oCurConf.curReminder.activeReminder = True
                    oCurConf.curReminder.cellReminder = oCurConf.curReminder.probeReminder
                    ' Boolean.Parse throws on text other than True or False. The outer catch then
                    ' clears the activeReminder flag that was just set.
                    oCurConf.curReminder.onCell = Boolean.Parse(ReminderTA.anounceOnCell(True, oCurConf.curReminder.curReminderDate, oCurConf.curReminder.curReminderTime))
                    If oCurConf.curReminder.onCell Then
                        ' Errors while reading the cell number or reminder ID are ignored. The
                        ' reminder still goes ahead, and those two fields keep their previous
                        ' values.
                        Try
                            oCurConf.curReminder.cellPhoneNumber = ReminderTA.anounceCellNumber(True, oCurConf.curReminder.curReminderDate, oCurConf.curReminder.curReminderTime)
                            oCurConf.curReminder.reminderID = ReminderTA.anounceReminderID(True, oCurConf.curReminder.curReminderDate, oCurConf.curReminder.curReminderTime)
                        Catch aEx
                        End Try
                    End If
                    ' The owner, tries and interval are kept in curReminder for remainingTries and
                    ' rescheduleInterval, which use them once the user answers.
                    oCurConf.curReminder.cellOwner = ReminderTA.anounceParticipant(True, oCurConf.curReminder.curReminderDate, oCurConf.curReminder.curReminderTime)
                    oCurConf.curReminder.curTries = ReminderTA.anounceTries(True, oCurConf.curReminder.curReminderDate, oCurConf.curReminder.curReminderTime)
                    oCurConf.curReminder.tryInterval = ReminderTA.anounceInterval(True, oCurConf.curReminder.curReminderDate, oCurConf.curReminder.curReminderTime)
                    ' inSpeech is the text handed to the read thread: the localized today message,
                    ' the date, a comma and the reminder text.
                    inSpeech = oCurConf.programLanguage.curLanguage.forTodayMsg & Now.ToShortDateString & ", "
                    inSpeech = inSpeech & oCurConf.curReminder.curReminder

                    MsgNotify.Visible = True
                    MsgNotify.BalloonTipTitle = oCurConf.programLanguage.curLanguage.toAcknowledge
                    MsgNotify.BalloonTipText = oCurConf.curReminder.curReminder
                    MsgNotify.BalloonTipIcon = ToolTipIcon.Info
                    ' The timeout is in milliseconds; 300000 is five minutes.
                    MsgNotify.ShowBalloonTip(300000)
                    ' This is recorded only when a reminder is found, so minutes without a
                    ' reminder keep querying on each call.
                    prevMin = Now.Minute
                    startReadThread()
                End If
            End If
            anounceTime()
        Catch aEx
            ' Leaves the reminder inactive so the next call can start over. The date and time
            ' fields keep the values from the failed attempt.
            oCurConf.curReminder.activeReminder = False
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the user clicks the balloon. It clears reminderMSecondsActive, which
    ''' BalloonTipShown set, stops reading during a conversation and hides the tray icon. The Yes/No
    ''' box is shown only when generalMessage returns True. Yes acknowledges the reminder. No counts
    ''' down a try and reschedules it through remainingTries(False).
    ''' </summary>
    Private Sub MsgNotify_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles MsgNotify.BalloonTipClicked
        Dim aEx As Exception    'Standard exception type

        Try
            oCurConf.curReminder.reminderMSecondsActive = False
            If inConversation Then
                stopRead()
            End If
            If MsgNotify.Visible Then
                MsgNotify.Visible = False
            End If

            If generalMessage(oCurConf.programLanguage.curLanguage.toAcknowledgeQuestion, Nothing, 2000, False, True) Then
                If MsgBox(oCurConf.programLanguage.curLanguage.toAcknowledgeQuestion, MsgBoxStyle.YesNo, Name) = MsgBoxResult.Yes Then
                    stopRead()
                    acknowledgeReminder()
                Else
                    stopRead()
                    remainingTries(False)
                End If
            End If
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Handles a reminder that was not acknowledged. With reschedule True, it writes the try count
    ''' and moves the reminder by its try interval. With False, it first checks whether any tries
    ''' are left. Nothing happens unless a reminder is active.
    ''' </summary>
    Private Sub remainingTries(ByVal reschedule As Boolean)
        Dim addValue As Integer
        Dim aEx As Exception    'Standard exception type
        Try
            If oCurConf.curReminder.activeReminder Then
                If reschedule Then
                    ' The count goes down only when it is between 1 and Permanent - 1. A count of
                    ' 0, or Permanent and above, is written back unchanged. In both cases the
                    ' reminder is moved by its interval. Example: curTries 3 writes 2; curTries 0
                    ' writes 0.
                    If oCurConf.curReminder.curTries > 0 And oCurConf.curReminder.curTries < curConf.Tries.Permanent Then
                        ReminderTA.updateReminder(oCurConf.curReminder.curTries - 1, oCurConf.curReminder.tryInterval, True, Date.Parse(oCurConf.curReminder.curReminderDate), True, Date.Parse(oCurConf.curReminder.curReminderTime))
                        rescheduleInterval(oCurConf.curReminder.tryInterval, False)
                    Else
                        ReminderTA.updateReminder(oCurConf.curReminder.curTries, oCurConf.curReminder.tryInterval, True, Date.Parse(oCurConf.curReminder.curReminderDate), True, Date.Parse(oCurConf.curReminder.curReminderTime))
                        rescheduleInterval(oCurConf.curReminder.tryInterval, False)
                    End If
                Else
                    ' With no tries left, any answer but Yes to the noTries question stops reading
                    ' and acknowledges, which deactivates the row. Yes only stops reading, so the
                    ' row stays active at its current time and curReminder stays set.
                    If oCurConf.curReminder.curTries = 0 Then
                        If generalMessage(oCurConf.programLanguage.curLanguage.noTries, Nothing, 2000, False, True) Then
                            If Not MsgBox(oCurConf.programLanguage.curLanguage.noTries, MsgBoxStyle.YesNo, Name) = MsgBoxResult.Yes Then
                                stopRead()
                                acknowledgeReminder()
                            Else
                                stopRead()
                            End If
                        End If
                    Else
                        ' addValue keeps a Permanent count from being lowered. Example: curTries 2
                        ' stores 1 and reschedules, while a Permanent count is stored as it is.
                        addValue = 0
                        If oCurConf.curReminder.curTries < curConf.Tries.Permanent Then
                            addValue = 1
                        End If
                        ReminderTA.updateReminder(oCurConf.curReminder.curTries - addValue, oCurConf.curReminder.tryInterval, True, Date.Parse(oCurConf.curReminder.curReminderDate), True, Date.Parse(oCurConf.curReminder.curReminderTime))
                        rescheduleInterval(oCurConf.curReminder.tryInterval, False)
                    End If
                End If

            End If
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current reminder to a new slot. With auto True, the interval is read as an
    ''' autoInterval, the reminder ID is handed to DropCallManager and the offset is minutes plus
    ''' CallingMinutes. Otherwise the interval is a tryInterval of hours or of a calendar step. Each
    ''' candidate time goes through validateReminderDate to avoid a taken slot. The row is then
    ''' rewritten, and curReminder is replaced with a fresh record.
    ''' </summary>
    Private Sub rescheduleInterval(ByVal interval As Integer, ByVal auto As Boolean)
        Dim dtInt As curConf.autoInterval
        Dim tInt As curConf.tryInterval
        Dim dummyRecord As New curConf.aReminder
        ' This stays Nothing when the interval matches no case, which skips the database update
        ' below.
        Dim newTime As String = Nothing
        ' newDate is passed ByRef to calculateHour and validateReminderDate, which move it forward
        ' when the new time crosses midnight.
        Dim newDate As String = oCurConf.curReminder.curReminderDate
        Dim aEx As Exception    'Standard exception type
        Try
            If auto Then
                dtInt = interval
                ' This runs before any time is computed, so the ID is registered even if a later
                ' step fails.
                oCurConf.DropCallManager.addCall(oCurConf.curReminder.reminderID)
                Select Case dtInt
                    Case curConf.autoInterval.Five_Minutes
                        ' Each automatic interval adds CallingMinutes on top. Example: Five_Minutes
                        ' with CallingMinutes 2 moves the reminder 7 minutes later.
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 5 + oCurConf.CallingMinutes)

                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.autoInterval.Ten_Minutes
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 10 + oCurConf.CallingMinutes)
                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.autoInterval.Fifteen_Minutes
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 15 + oCurConf.CallingMinutes)
                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.autoInterval.Half_Hour
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 30 + oCurConf.CallingMinutes)
                        newTime = validateReminderDate(newDate, newTime)
                End Select
            Else
                tInt = interval
                Select Case tInt
                    Case curConf.tryInterval.oneHour
                        ' Hour offsets add minutes to the stored time, and calculateHour moves
                        ' newDate to the next day when midnight is crossed. Example: 22:30 with
                        ' threeHours gives 1:30 on the following date.
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 60)
                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.tryInterval.twoHours
                        StatusBar.Text = newDate & 1
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 120)
                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.tryInterval.threeHours
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 180)
                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.tryInterval.fourHours
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 240)
                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.tryInterval.fiveHours
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 300)
                        newTime = validateReminderDate(newDate, newTime)
                    Case curConf.tryInterval.sixHours
                        newTime = calculateHour(newDate, oCurConf.curReminder.curReminderTime, 360)
                        newTime = validateReminderDate(newDate, newTime)
                    ' Calendar steps keep the time and change only the date. AddMonths keeps the
                    ' day where that day exists and otherwise uses the month's last day, so
                    ' January 31 becomes the end of February. AddYears turns February 29 into
                    ' February 28.
                    Case curConf.tryInterval.NextDay
                        newDate = Date.Parse(oCurConf.curReminder.curReminderDate).AddDays(1).ToShortDateString
                        newTime = validateReminderDate(newDate, oCurConf.curReminder.curReminderTime)
                    Case curConf.tryInterval.Weekly
                        newDate = Date.Parse(oCurConf.curReminder.curReminderDate).AddDays(7).ToShortDateString
                        newTime = validateReminderDate(newDate, oCurConf.curReminder.curReminderTime)
                    Case curConf.tryInterval.Monthly
                        newDate = Date.Parse(oCurConf.curReminder.curReminderDate).AddMonths(1).ToShortDateString
                        newTime = validateReminderDate(newDate, oCurConf.curReminder.curReminderTime)
                    Case curConf.tryInterval.Yearly
                        newDate = Date.Parse(oCurConf.curReminder.curReminderDate).AddYears(1).ToShortDateString
                        newTime = validateReminderDate(newDate, oCurConf.curReminder.curReminderTime)
                End Select
            End If

            If newTime <> Nothing Then
                ' The old date and time in curReminder are the row key, so this must run before
                ' curReminder is replaced below. If the interval matched no case, newTime
                ' stays Nothing and the row is left as it was.
                ReminderTA.rescheduleReminderDate(newDate, newTime, oCurConf.curReminder.curReminderDate, True, oCurConf.curReminder.curReminderTime)
                refreshReminderTA()
            End If
            ' curReminder is replaced even when no case matched and nothing was written, so the
            ' old reminder's state is dropped in both cases.
            oCurConf.curReminder = dummyRecord
            ' Arms endCall, whose tick drops any phone call still in progress.
            endCall.Enabled = True
        Catch aEx
            ' On failure curReminder is not replaced, so the reminder stays active in memory.
            dummyRecord = Nothing
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Adds nOfMinutes to a time string and returns the result as a short time string. intime has
    ''' no date, so it is parsed onto today. If the day changes after adding, midnight was crossed,
    ''' and inDate (ByRef) is moved one day on. Example: 23:50 plus 20 returns 0:10 and advances
    ''' inDate by one day. Only one day is ever added. Parsing runs before Try, so a bad string
    ''' throws to the caller, while errors inside Try return Nothing.
    ''' </summary>
    Function calculateHour(ByRef inDate As String, ByVal intime As String, ByVal nOfMinutes As Integer) As String
        Dim aEx As Exception    'Standard exception type
        Dim newTime = intime
        Dim inHour As Date = Date.Parse(intime)
        Dim secureDate As Date = Date.Parse(inDate)
        Dim secureDay As Integer = inHour.Day
        Try
            newTime = inHour.AddMinutes(nOfMinutes).ToShortTimeString
            inHour = inHour.AddMinutes(nOfMinutes)
            If secureDay <> inHour.Day Then
                inDate = secureDate.AddDays(1).ToShortDateString
            End If
            Return (newTime)
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns a free time on inDate, starting at inTime. If ReminderTA.validateReminderTime
    ''' reports the slot taken, the time steps forward by MinBetweenCalls minutes until a free slot
    ''' appears or attempts passes the reminder count. Example: with MinBetweenCalls 5, 10:00 and
    ''' 10:05 taken and 10:10 free, it returns 10:10. If no free slot is found, the last stepped
    ''' time is still returned. inDate is ByRef. A parse error throws to the caller, and other
    ''' errors return Nothing.
    ''' </summary>
    Function validateReminderDate(ByRef inDate As String, ByVal inTime As String) As String
        Dim attempts As Integer
        Dim freeTimeFound As Boolean
        Dim aEx As Exception    'Standard exception type
        Dim newTime = inTime
        Dim inHour As Date = Date.Parse(newTime)
        Dim secureDate As Date = Date.Parse(inDate)
        Dim secureDay As Integer = inHour.Day
        freeTimeFound = False

        Try
            If ReminderTA.validateReminderTime(inDate, newTime, True) = Nothing Then
                freeTimeFound = True
            End If
            ' attempts starts at 0 and the test is <=, so up to count + 1 steps are tried. The
            ' reminder count is queried again on each check. Every slot check inside the loop uses
            ' inDate as it was on entry.
            Do While Not freeTimeFound And attempts <= ReminderTA.countReminders(True).Value
                newTime = inHour.AddMinutes(oCurConf.MinBetweenCalls).ToShortTimeString
                inHour = inHour.AddMinutes(oCurConf.MinBetweenCalls)
                If ReminderTA.validateReminderTime(inDate, newTime, True) = Nothing Then
                    freeTimeFound = True
                Else
                    freeTimeFound = False
                End If
                attempts += 1
            Loop

            ' The time was parsed without a date, so inHour starts on the current day. The date is
            ' moved forward by the days the stepping crossed, over a month's end too.
            If secureDay <> inHour.Day Then
                inDate = secureDate.AddDays(inHour.Date.Subtract(Date.Parse(inTime).Date).Days).ToShortDateString
            End If
            Return newTime

        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reloads the whole Reminder table with a fresh connection string, replacing its rows, then
    ''' redraws either the calendar or the list. Any failure shows the shutDown message and ends the
    ''' program with End, so callers never see an exception from here.
    ''' </summary>
    Public Sub refreshReminderTA()
        Dim aEx As Exception    'Standard exception type
        Try
            ReminderTA.Connection.ConnectionString = oCurConf.GetConnection
            ReminderTA.ClearBeforeFill = True
            ReminderTA.Fill(ReminderDS.Reminder)
            ' The calendar is redrawn and the form activated only when refreshTable returns True.
            If showCalendar Then
                If refreshTable() Then
                    CalendarView.refreshDays()
                    Activate()
                End If
            Else
                refreshReminderList()
            End If
        Catch aEx
            ReminderTA = Nothing
            MsgBox(aEx.Message & " " & Application.ProductName & oCurConf.programLanguage.curLanguage.shutDown)
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

            End
        End Try
    End Sub


    ''' <summary>
    ''' Fires once each time it is enabled, because it disables itself first. It is armed by
    ''' rescheduleInterval and acknowledgeReminder. If a call is still in progress, it stops the
    ''' prompt, drops the call and shows the callTerminated message.
    ''' </summary>
    Private Sub endCall_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles endCall.Tick
        Dim aEx As Exception    'Standard exception type
        Try
            endCall.Enabled = False
            If aCallIsInProgress Then
                stopPrompt()
                curCall.Drop()
                generalMessage(oCurConf.programLanguage.curLanguage.callTerminated, oCurConf.programLanguage.curLanguage.callDrop, 1500, False, True)
            End If
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Marks the active reminder's row inactive, keyed by its date and time strings. It then
    ''' reloads the data, clears the reminder text box, arms endCall and replaces curReminder with a
    ''' fresh record. The update must come before that replacement, because it reads its key from
    ''' curReminder. With no active reminder, it only shows the acknowledgeSucessful message.
    ''' </summary>
    Private Sub acknowledgeReminder()
        Dim dummyRecord As New curConf.aReminder
        Dim aEx As Exception    'Standard exception type
        Try
            If oCurConf.curReminder.activeReminder Then
                ' Shows the date and time strings that are then used to find the row.
                MsgBox(oCurConf.curReminder.curReminderDate & " " & oCurConf.curReminder.curReminderTime)
                ReminderTA.deActivateReminder(False, oCurConf.curReminder.curReminderDate, True, oCurConf.curReminder.curReminderTime)
                refreshReminderTA()
                txtReminder.Text = Nothing
                endCall.Enabled = True
                oCurConf.curReminder = dummyRecord
            Else
                generalMessage(oCurConf.programLanguage.curLanguage.acknowledgeSucessful, oCurConf.programLanguage.curLanguage.acknowledgeTest, 1500, False, True)
            End If
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    Private Sub MsgNotify_BalloonTipClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MsgNotify.BalloonTipClosed
        MsgNotify.Visible = False
    End Sub

    Private Sub MsgNotify_BalloonTipShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MsgNotify.BalloonTipShown
        ' This flag is set when the balloon appears and cleared again when the balloon is clicked.
        oCurConf.curReminder.reminderMSecondsActive = True
    End Sub

    Private Sub AddNewReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewReminderToolStripMenuItem.Click
        toEditReminder(emptyRecord, False)

    End Sub

    Private Sub MsgNotify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MsgNotify.Click
        ' A click on the tray icon acknowledges at once, without the question that a balloon click
        ' asks.
        acknowledgeReminder()
    End Sub

    Private Sub PlayReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayReminderToolStripMenuItem.Click
        playReminders()
    End Sub

    Private Sub StopReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopReminderToolStripMenuItem.Click
        Dim aEx As Exception    'Standard exception type
        Try
            stopRead()

        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    Private Sub PlayOnPhoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayOnPhoneToolStripMenuItem.Click
        Dim aEx As Exception    'Standard exception type
        Try
            ' A call is placed only when a list phone number is set.
            If oCurConf.curReminder.listPhoneNumber <> Nothing Then
                makeCall()
            End If
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    Private Sub HangUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HangUpToolStripMenuItem.Click
        Dim anEx As Exception    'Standard exception type
        ' Any error from stopPrompt or Drop is ignored.
        Try

            stopPrompt()
            curCall.Drop()

        Catch anEx
        End Try
    End Sub




    Private Sub NewReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewReminder.Click
        toEditReminder(emptyRecord, False)
    End Sub

    Private Sub ReviewRemindersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReviewRemindersToolStripMenuItem.Click
        Dim aEx As Exception    'Standard exception type
        Try
            ' The selection type is set to AllRows before the reload that redraws the list or
            ' calendar.
            oCurConf.curSelectedReminderType = "AllRows"
            refreshReminderTA()
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        Dim aEx As Exception    'Standard exception type
        Try
            Dim newConfig As New Enclosures(oCurConf)
            ' This is set before ShowDialog, which blocks until the dialog closes.
            oCurConf.showEnclosures = curConf.checkear.separado
            newConfig.ShowDialog()
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try

    End Sub

    Private Sub AddReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddReminderToolStripMenuItem.Click
        toEditReminder(emptyRecord, False)
    End Sub

    ''' <summary>
    ''' Builds an aRecord from the selected list row and opens it in the editor. Columns are read by
    ''' position: 1 owner, 2 date, 3 time, 4 tries name, 5 interval name, 6 on-cell flag, 7
    ''' VoiceSMS, 8 cell number and 12 row ID. The reminder text comes from txtReminder. With no row
    ''' selected, SelectedItems(0) throws and the catch leaves everything unchanged.
    ''' </summary>
    Private Sub editRecord()
        Dim aEx As Exception    'Standard exception type
        Dim selRecord As New curConf.aRecord(Nothing)
        Dim i As Integer = 0
        Try
            With selRecord
                .owner = ReminderList.SelectedItems(0).SubItems(1).Text
                .laFecha = ReminderList.SelectedItems(0).SubItems(2).Text
                .theTime = ReminderList.SelectedItems(0).SubItems(3).Text
                oCurConf.selDate = Date.Parse(.laFecha)
                ' Finds the Tries value whose enum name equals the column text by testing each
                ' integer from 0 up to Permanent. If no name matches, the loop ends with theTries
                ' left unset.
                Do While i <= curConf.Tries.Permanent
                    If [Enum].GetName(GetType(curConf.Tries), i) = ReminderList.SelectedItems(0).SubItems(4).Text Then
                        .theTries = CType(i, curConf.Tries)
                        Exit Do
                    Else
                        i += 1
                    End If
                Loop
                i = 0
                ' The interval name is matched the same way, over integers 0 through Yearly, with
                ' i reset first.
                Do While i <= curConf.tryInterval.Yearly
                    If [Enum].GetName(GetType(curConf.tryInterval), i) = ReminderList.SelectedItems(0).SubItems(5).Text Then
                        .Intervals = i
                        Exit Do
                    Else
                        i += 1
                    End If
                Loop
                ' The on-cell column goes through reverseBoolean. The VoiceSMS column uses
                ' Boolean.Parse, which throws on text other than True or False.
                .onCell = reverseBoolean(ReminderList.SelectedItems(0).SubItems(6).Text)
                .VoiceSMS = Boolean.Parse(ReminderList.SelectedItems(0).SubItems(7).Text)
                .cellNumber = ReminderList.SelectedItems(0).SubItems(8).Text
                .reminderID = Int32.Parse(ReminderList.SelectedItems(0).SubItems(12).Text)
                .reminder = txtReminder.Text
                .type = oCurConf.curSelectedReminderType
            End With
            ' The editor is opened first, and the edit menus are then switched off.
            toEditReminder(selRecord, False)
            editMenues(False)

        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try
    End Sub

    Private Sub EditReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditReminderToolStripMenuItem.Click
        editRecord()
    End Sub

    Private Sub deActivateReminder(ByVal activateIt As Boolean)
        ' Sets the active flag of the selected row to activateIt, reports how many rows changed,
        ' and redraws the list with refreshReminderList.
        Dim tmp As Integer = 0
        Dim aEx As Exception    'Standard exception type
        Try
            ' The row ID is taken from column 12 of the selected item. tmp is the number of rows
            ' changed, and a message appears only when it is above zero.
            tmp = ReminderTA.deactivatebyID(activateIt, Int32.Parse(ReminderList.SelectedItems(0).SubItems(12).Text))
            editMenues(False)
            If tmp > 0 Then
                If activateIt Then
                    generalMessage(tmp.ToString & oCurConf.programLanguage.curLanguage.recActivated, Nothing, 2000, False, True)
                Else
                    generalMessage(tmp.ToString & oCurConf.programLanguage.curLanguage.recDeActivated, Nothing, 2000, False, True)
                End If
            End If
            refreshReminderList()
        Catch aEx
            If False Then
                curConf.mDebug.WriteTest(aEx.ToString, Application.ProductName, True)
                MsgBox(aEx.ToString)
            End If

        End Try

    End Sub
    Private Sub DeactivateReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeactivateReminderToolStripMenuItem.Click
        ' Both menu entries share deActivateReminder, passing False to deactivate and True to
        ' activate.
        deActivateReminder(False)
    End Sub

    Private Sub ActivateReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateReminderToolStripMenuItem.Click
        deActivateReminder(True)
    End Sub

    Private Sub EditReminderToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditReminderToolStripMenuItem1.Click
        editRecord()
    End Sub


End Class
