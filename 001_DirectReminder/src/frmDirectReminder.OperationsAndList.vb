' Runs the reminder timing, the spoken time announcements and the reminder list for the main form.
' On each Operations tick the active reminder's counters grow by 100. When the calling threshold
' is reached, the tick places a phone call. Otherwise an unanswered reminder is rescheduled after
' five minutes, and a call that runs past the per-call limit is rescheduled too. Spoken and shown
' messages all go through generalMessage, which picks a balloon tip or the status bar and may
' start a speech thread. The list is filled from a table adapter query chosen by the selected
' type, and clicking a row copies that reminder's text, ID, owner and number into
' oCurConf.curReminder, keyed by the ID in column 12.
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick adds 100 to the reminder counters, so every threshold below is in those units and
    ''' compared to minutes times 60000. The call branch and the five-minute timeout branch are
    ''' exclusive: the timeout only applies when the reminder is not on a cell or phone reminders
    ''' are off.
    ''' </summary>
    Private Sub Operations_Tick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Operations.Tick
        Dim tmpReminder, newReminder1 As curConf.aReminder
        Dim tmpDate, newTime As String
        Try
            If Not lastLoadsDone Then
                lastLoads()
                lastLoadsDone = True
            End If
            ' tmrDuration is re-synced with m_duration on every tick, so a change to m_duration
            ' (as setDefault carries over) takes effect within one tick.
            tmrDuration.Enabled = oCurConf.m_duration
            CalendarView.daySelection()
            If oCurConf.curReminder.reminderMSecondsActive Then
                oCurConf.curReminder.reminderMSeconds += 100
            End If
            If oCurConf.curReminder.onCell And oCurConf.enablePhoneReminders Then
                ' When DropCallManager reports this reminder's ID, the counter is forced to the
                ' call threshold so the check below fires on this same tick. The ID is cancelled
                ' so the forced jump happens once.
                If oCurConf.DropCallManager.checkCall(oCurConf.curReminder.reminderID) Then
                    oCurConf.curReminder.reminderMSeconds = oCurConf.CallingMinutes * 60000
                    oCurConf.DropCallManager.cancelID(oCurConf.curReminder.reminderID)
                End If
                ' For example, with CallingMinutes = 3 the threshold is 180000, reached after 1800
                ' active ticks.
                If oCurConf.curReminder.reminderMSeconds >= (oCurConf.CallingMinutes * 60000) Then
                    stopRead()
                    stopPrompt()
                    ' Deactivating and setting -1 keeps this branch from firing again on the next
                    ' tick while the same reminder stays current.
                    oCurConf.curReminder.reminderMSecondsActive = False
                    oCurConf.curReminder.reminderMSeconds = -1
                    ' A call is made only when the reminder has a number; aCallIsInProgress is
                    ' cleared first so makeCall starts from a no-call state.
                    If oCurConf.curReminder.cellPhoneNumber <> Nothing Then
                        aCallIsInProgress = False
                        makeCall()
                        MsgNotify.Visible = False
                    End If
                End If

            Else
                'condition for time out reminder message.
                If oCurConf.curReminder.reminderMSeconds >= 300000 Then
                    ' 300000 ms is 5 minutes. After that the unanswered reminder is moved by
                    ' reminderRetry - 5, as the message tells.
                    tmpReminder = New curConf.aReminder
                    ' For example, with reminderRetry = 15 the reminder is moved by 10 minutes
                    ' from its current date and time. If newTime comes back Nothing, the table is
                    ' left as it is.
                    newTime = Nothing
                    tmpDate = oCurConf.curReminder.curReminderDate
                    newTime = validateReminderDate(tmpDate, calculateHour(tmpDate, oCurConf.curReminder.curReminderTime, oCurConf.reminderRetry - 5))
                    If newTime <> Nothing Then
                        ReminderTA.rescheduleReminderDate(tmpDate, newTime, oCurConf.curReminder.curReminderDate, True, oCurConf.curReminder.curReminderTime)
                        refreshReminderTA()
                    End If
                    ' The current reminder is replaced by a new one whether or not the reschedule
                    ' took place, so this timeout does not repeat for the old reminder.
                    oCurConf.curReminder = tmpReminder
                    MsgNotify.Visible = False
                    generalMessage(oCurConf.programLanguage.curLanguage.reschedReminder & _
                    oCurConf.reminderRetry - 5 & _
                    oCurConf.programLanguage.curLanguage.reschedMins)

                End If
            End If
            ' trackMaxMinsPerCall counts the length of the current call while trackingMinsPerCall
            ' is set.
            If oCurConf.curReminder.trackingMinsPerCall Then
                oCurConf.curReminder.trackMaxMinsPerCall += 100
            End If
            ' For example, with MaxMinperCall = 10 the limit is 600000, 6000 ticks of tracking.
            If oCurConf.curReminder.trackMaxMinsPerCall >= (oCurConf.MaxMinperCall * 60000) Then
                oCurConf.curReminder.trackingMinsPerCall = False
                oCurConf.DropCallManager.addCall(oCurConf.curReminder.reminderID)
                newReminder1 = New curConf.aReminder
                newTime = Nothing
                tmpDate = oCurConf.curReminder.curReminderDate
                ' The move here is reminderRetry plus MaxMinperCall; with 15 and 10 that is 25
                ' minutes from the reminder's current time.
                newTime = validateReminderDate(tmpDate, calculateHour(tmpDate, oCurConf.curReminder.curReminderTime, oCurConf.reminderRetry + oCurConf.MaxMinperCall + 0))
                If newTime <> Nothing Then
                    ReminderTA.rescheduleReminderDate(tmpDate, newTime, oCurConf.curReminder.curReminderDate, True, oCurConf.curReminder.curReminderTime)
                    refreshReminderTA()
                End If
                oCurConf.curReminder = newReminder1
                MsgNotify.Visible = False
                generalMessage(oCurConf.programLanguage.curLanguage.reschedReminder & _
                oCurConf.reminderRetry & _
                oCurConf.programLanguage.curLanguage.reschedMins)
                endCall.Enabled = True
            End If

        Catch ex As Exception
            ' Exceptions are swallowed. They are only logged and shown when DR_DEBUG is set and
            ' the build has DEBUG defined; otherwise the tick ends silently.
            If DR_DEBUG Then
#If DEBUG = True Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Speaks the time at the minutes that the configured interval selects. It returns at once
    ''' while a reminder is active, so announcements never talk over a reminder.
    ''' </summary>
    Private Sub anounceTime()
        ' Static locals keep their values between calls. lastAnnouncedMinute holds the minute of the
        ' last announcement, and speak gates each window so the time is said once, not on every call
        ' in that minute.
        Static lastAnnouncedMinute As Integer
        Static speak As Boolean = True
        Static prompt As String = oCurConf.programLanguage.curLanguage.timeAnnouncement
        Try
            If oCurConf.curReminder.activeReminder Then
                Exit Sub
            End If
            If oCurConf.enableTimeReminder Then
                prompt = oCurConf.programLanguage.curLanguage.timeAnnouncement

                Select Case oCurConf.timeReminderInterval
                    Case curConf.timeInterval.Five_Minutes
                        ' For example, at minute 35 Five_Minutes matches (35 Mod 5 = 0) but
                        ' Ten_Minutes does not (35 Mod 10 = 5).
                        If Now.Minute Mod 5 = 0 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                ' The localized prompt is passed as the title, with a 1500 ms
                                ' balloon. anouncingTime = True makes generalMessage speak the
                                ' bare time, without the attention prefix and even when voice
                                ' prompts are off.
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                    Case curConf.timeInterval.Ten_Minutes
                        If Now.Minute Mod 10 = 0 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                    Case curConf.timeInterval.At_15_Minutes
                        ' At_15_Minutes matches minute 15 only, while Fifteen_Minutes matches 0, 15, 30
                        ' and 45.
                        If Now.Minute = 15 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                    Case curConf.timeInterval.Fifteen_Minutes
                        If Now.Minute Mod 15 = 0 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                    Case curConf.timeInterval.At_30_Minutes
                        If Now.Minute = 30 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                    Case curConf.timeInterval.Half_Hour
                        If Now.Minute Mod 30 = 0 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                    Case curConf.timeInterval.At_45_Minutes
                        ' At_45_Minutes matches minute 45 and One_Hour matches minute 0, as the
                        ' names stand.
                        If Now.Minute = 45 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                    Case curConf.timeInterval.One_Hour
                        If Now.Minute = 0 Then
                            If speak Then
                                speak = False
                                lastAnnouncedMinute = Now.Minute
                                generalMessage(oCurConf.programLanguage.curLanguage.anounceTimePrompt & Now.ToShortTimeString, prompt, 1500, True)
                            End If
                        End If
                End Select
            End If
            ' speak is re-armed on the first call after the minute of an announcement, however
            ' late it comes. This check runs even when time reminders are off, but not while a
            ' reminder is active, because of the early exit above.
            If lastAnnouncedMinute <> Now.Minute Then
                speak = True
            End If
        Catch ex As Exception
            If DR_DEBUG Then
#If DEBUG = True Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the message and may speak it. It returns True on every path, including after an
    ''' exception, so callers that test the result always go on.
    ''' </summary>
    Public Function generalMessage(ByVal message As String, _
    Optional ByVal title As String = Nothing, Optional ByVal latency As Integer = 2000, _
    Optional ByVal anouncingTime As Boolean = False, Optional ByVal speak As Boolean = True) As Boolean
        Try
            ' In VB, comparing a String with = Nothing is also true for an empty string, so an
            ' empty title falls back to reminderMsg as well.
            If title = Nothing Then
                title = oCurConf.programLanguage.curLanguage.reminderMsg
            End If
            ' A minimized form is not visible, so the message goes to a balloon tip on the notify
            ' icon; otherwise it goes to the status bar.
            If Me.WindowState = FormWindowState.Minimized Then
                VRNotify.Visible = True
                VRNotify.BalloonTipIcon = ToolTipIcon.Info
                VRNotify.BalloonTipTitle = title
                VRNotify.BalloonTipText = message
                VRNotify.ShowBalloonTip(latency)
            Else
                StatusBar.Text = message
            End If
            ' With speak = False the message is only displayed.
            If speak Then
                'START READ THREADS HERE
                If Not inConversation Then
                    If oCurConf.enableVoicePrompts And Not anouncingTime Then
                        If message <> Nothing Then
                            ' An empty message does not overwrite inSpeech, so the thread then
                            ' reads whatever text inSpeech already holds.
                            inSpeech = oCurConf.programLanguage.curLanguage.yourAttPlease & message
                        End If
                        startReadThread()
                    End If
                    If anouncingTime Then
                        ' Sets the form's own anouncingTime field, not the parameter of the same
                        ' name.
                        Me.anouncingTime = anouncingTime
                        inSpeech = message
                        startReadThread()
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            If DR_DEBUG Then
#If DEBUG = True Then
                curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
#End If
            End If
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Restores the window from the tray menu and hides the notify icon while the form is shown.
    ''' </summary>
    Private Sub VoiceReminderToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles VoiceReminderToolStripMenuItem.Click
        Try
            Me.WindowState = FormWindowState.Normal
            Me.Show()
            VRNotify.Visible = False
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub

    Private Sub OptionsToolStripMenuItem1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem1.Click
        runOptions()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Try
            ' The flag is cleared before Close, so it already reads False while the form is
            ' closing.
            programLoaded = False
            Me.Close()
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub


    Private Sub VRNotify_MouseUp(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) Handles VRNotify.MouseUp

    End Sub

    Private Sub VRNotify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VRNotify.Click

    End Sub

    Private Sub VRNotify_MouseClick(ByVal sender As Object, _
    ByVal e As MouseEventArgs) Handles VRNotify.MouseClick
    End Sub

    Private Sub VRNotify_MouseDoubleClick(ByVal sender As Object, _
    ByVal e As MouseEventArgs) Handles VRNotify.MouseDoubleClick
        Try
            ' onNotifyDClick chooses what a double click on the tray icon does: restore the
            ' window, or open the editor on an empty record.
            If oCurConf.onNotifyDClick Then
                Me.WindowState = FormWindowState.Normal
                Me.Show()
                VRNotify.Visible = False
            Else
                toEditReminder(emptyRecord)
            End If
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub

    Private Sub DefaultOptionsToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles DefaultOptionsToolStripMenuItem.Click
        setDefault()
    End Sub
    ''' <summary>
    ''' Resets every option to defaults after a Yes/No confirmation. It is refused while a reminder
    ''' is active.
    ''' </summary>
    Private Sub setDefault()
        Dim tmp As curConf
        Dim ans As Boolean
        Try
            If oCurConf.curReminder.activeReminder Then
                generalMessage(oCurConf.programLanguage.curLanguage.activeReminder)
            Else
                ' generalMessage always returns True, so the confirmation box always follows the
                ' displayed (and possibly spoken) prompt.
                If generalMessage(oCurConf.programLanguage.curLanguage.defaultOptions) Then
                    ans = MsgBox(oCurConf.programLanguage.curLanguage.defaultOptions, _
                    MsgBoxStyle.YesNo, Me.Name) = MsgBoxResult.Yes
                    If ans Then
                        ' stopRead runs in both branches, so the spoken prompt stops as soon as
                        ' the user answers.
                        stopRead()
                        ' The default configuration keeps the current selectedDevice and
                        ' choosenEngine, so the audio device and engine survive the reset.
                        tmp = New curConf(True, oCurConf.selectedDevice, oCurConf.choosenEngine)
                        ' The licence check goes on as it ran (tmrDuration follows m_duration).
                        tmp.m_duration = oCurConf.m_duration
                        oCurConf = tmp.doClone
                        tmp = Nothing
                    Else
                        stopRead()
                    End If
                End If
            End If

        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub

    Private Sub DefaultOptionsToolStripNotifyMenuItem_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles _
    DefaultOptionsToolStripNotifyMenuItem.Click
        setDefault()
    End Sub

    Private Sub AddNewReminderToolStripMenuItem1_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles AddNewReminderToolStripMenuItem1.Click
        toEditReminder(emptyRecord)
    End Sub
    ''' <summary>
    ''' Opens frmEditReminder modally on the given record. It returns only after the dialog is
    ''' closed.
    ''' </summary>
    Public Sub toEditReminder(ByVal editRecord As curConf.aRecord, Optional ByRef updatefield As Boolean = False)

        Dim tmp As New frmEditReminder(Me, editRecord)
        Try
            ' While minimized, the form cannot serve as a visible parent, so the dialog is
            ' centered on screen and no owner is set.
            If Me.WindowState = FormWindowState.Minimized Then
                tmp.StartPosition = FormStartPosition.CenterScreen
            Else
                tmp.StartPosition = FormStartPosition.CenterParent
                tmp.Owner = Me
            End If
            tmp.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly.
            tmp.Dispose()
            tmp = Nothing
        Catch ex As Exception
            tmp = Nothing
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub

    Private Sub TypeList_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles TypeList.AfterLabelEdit
        Try
            ' Only English and Spanish have a type table. For any other language nothing is
            ' inserted, but the list is still refilled. LabelEditEventArgs.Label is Nothing when
            ' the edit ends with no change or is cancelled: no name, nothing to insert.
            If e.Label <> Nothing Then
                Select Case oCurConf.curLanguage
                    Case language.Language.English
                        ReminderTypeTableAdapter.Insert(e.Label)
                    Case language.Language.Español
                        TipoDeMensajeTableAdapter.Insert(e.Label)
                End Select
            End If
            ' The list is refilled even when nothing was inserted, so a cancelled edit returns to
            ' the stored names.
            fillReminderType()
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub


    Private Sub TypeList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeList.LostFocus
        ' The delete menu is only enabled while the type list has focus.
        DeleteToolStripMenuItem1.Enabled = False
    End Sub

    ''' <summary>
    ''' Selects each item whose text equals curType; if none matches, nothing is selected.
    ''' updatedSelection is set before any selection, so it is True even when nothing matches.
    ''' </summary>
    Public Sub updateTypeSelection(ByVal curType As String)
        Dim i As Integer
        Try
            updatedSelection = True
            For i = 0 To TypeList.Items.Count - 1 Step 1
                If TypeList.Items(i).Text = curType Then
                    TypeList.Items(i).Selected = True
                End If
            Next
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the query from the selected type: the localized anyType label gives active
    ''' reminders, the literal "AllRows" gives every row, and any other text is used as a type name.
    ''' On error it returns False and listTable keeps its old rows.
    ''' </summary>
    Private Function refreshTable() As Boolean
        Try
            If oCurConf.curSelectedReminderType = oCurConf.programLanguage.curLanguage.anyType Then
                listTable = ReminderTA.GetActiveReminders(True)
            Else
                If oCurConf.curSelectedReminderType = "AllRows" Then
                    listTable = ReminderTA.GetAllReminderRows()
                Else
                    listTable = ReminderTA.getReminderRows(oCurConf.curSelectedReminderType, True)
                End If
            End If

            Return True
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Rebuilds the list from listTable. The item text is the 1-based row number and 12 subitems
    ''' follow in a fixed order, so ReminderID ends up at SubItems(12), the index refreshReminder
    ''' reads. If refreshTable fails, the old items stay.
    ''' </summary>
    Public Sub refreshReminderList()
        Dim myRow As ProgramDS.ReminderRow = Nothing
        Dim maxRowIndex As Integer = 0
        Try
            If refreshTable() Then
                ReminderList.Items.Clear()
                For Each myRow In listTable
                    ReminderList.Items.Add(CStr(maxRowIndex + 1))
                    ReminderList.Items(maxRowIndex).SubItems.Add(myRow("Participant").ToString)
                    ReminderList.Items(maxRowIndex).SubItems.Add(myRow("laFecha").ToString)
                    ReminderList.Items(maxRowIndex).SubItems.Add(myRow("Hora").ToString)
                    ' tries and TryInterval are stored as integers and shown as enum names.
                    ' Enum.GetName returns Nothing for a value the enum does not define.
                    ReminderList.Items(maxRowIndex).SubItems.Add([Enum].GetName(GetType(curConf.Tries), Integer.Parse(myRow("tries").ToString)))
                    ReminderList.Items(maxRowIndex).SubItems.Add([Enum].GetName(GetType(curConf.tryInterval), Integer.Parse(myRow("TryInterval").ToString)))
                    ' OnCell and Active are shown as the localized yes/no text from changeBoolean,
                    ' while VoiceSMS is shown as CStr of the Boolean.
                    ReminderList.Items(maxRowIndex).SubItems.Add(changeBoolean(Boolean.Parse(myRow("OnCell").ToString)))
                    ReminderList.Items(maxRowIndex).SubItems.Add(CStr(Boolean.Parse(myRow("VoiceSMS").ToString)))
                    ReminderList.Items(maxRowIndex).SubItems.Add(myRow("CellNumber").ToString)
                    ReminderList.Items(maxRowIndex).SubItems.Add(myRow("dateCreated").ToString)
                    ReminderList.Items(maxRowIndex).SubItems.Add(myRow("timeCreated").ToString)
                    ReminderList.Items(maxRowIndex).SubItems.Add(changeBoolean(Boolean.Parse(myRow("Active").ToString)))
                    ReminderList.Items(maxRowIndex).SubItems.Add(myRow("ReminderID").ToString)
                    maxRowIndex += 1
                    ' The progress bar takes the date bar's place while rows are added; the two
                    ' are swapped back after the loop. With an empty table the loop body never
                    ' runs, so the division below is never reached with a count of zero.
                    DateBar.Visible = False
                    ProgressBar.Visible = True
                    ' The share of the rows listed, on the bar's scale, rounded to a whole number
                    ' with Decimal.Round's default round-half-to-even. For example, with 4 rows
                    ' and a Maximum of 100 the values are 25, 50, 75 and 100.
                    ProgressBar.Value = Integer.Parse(CStr(Decimal.Round(Decimal.Parse(CStr(maxRowIndex / listTable.Count * ProgressBar.Maximum)), 0)))
                Next
                ProgressBar.Visible = False
                DateBar.Visible = True
            End If
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Turns a Boolean into the current language's yes or no text for list cells. Any exception
    ''' yields the no text.
    ''' </summary>
    Private Function changeBoolean(ByVal esCierto As Boolean) As String
        Try
            If esCierto Then
                Return oCurConf.programLanguage.curLanguage.msgYes
            Else
                Return oCurConf.programLanguage.curLanguage.msgNo
            End If
        Catch ex As Exception
            Return oCurConf.programLanguage.curLanguage.msgNo
        End Try
    End Function
    ''' <summary>
    ''' The inverse of changeBoolean: only the exact msgYes text gives True; any other text,
    ''' including an old language's yes, gives False.
    ''' </summary>
    Private Function reverseBoolean(ByVal answer As String) As Boolean
        Try
            If answer = oCurConf.programLanguage.curLanguage.msgYes Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the first selected row into oCurConf.curReminder, using the ID at SubItems(12). With
    ''' no selection, SelectedItems(0) throws, and the catch skips the rest, so the edit menus are
    ''' not enabled.
    ''' </summary>
    Public Sub refreshReminder()
        Try
            ' The text box is cleared first, so it stays empty if retrieveReminder throws.
            txtReminder.Text = Nothing
            txtReminder.Text = ReminderTA.retrieveReminder(Integer.Parse(ReminderList.SelectedItems(0).SubItems(12).Text))
            oCurConf.curReminder.listReminder = txtReminder.Text
            ' The row's ID, as a calendar label sets it: Enter in txtReminder saves to this reminder.
            oCurConf.curReminder.reminderID = Integer.Parse(ReminderList.SelectedItems(0).SubItems(12).Text)
            oCurConf.curReminder.listOwner = ReminderTA.retrieveParticipant(Integer.Parse(ReminderList.SelectedItems(0).SubItems(12).Text))
            oCurConf.curReminder.listPhoneNumber = ReminderTA.retrieveCellNumber(Integer.Parse(ReminderList.SelectedItems(0).SubItems(12).Text))
            editMenues(True)
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub

    Private Sub ReminderList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReminderList.DoubleClick
        Try
            ' editRecord is only called when a row is selected.
            If ReminderList.SelectedIndices.Count > 0 Then
                editRecord()
            End If
        Catch ex As Exception
                If DR_DEBUG Then
#If DEBUG = True Then
                    curConf.mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                    MsgBox(ex.ToString)
#End If
            End If
        End Try
    End Sub
    Private Sub ReminderList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReminderList.LostFocus
        ' The edit menus are disabled whenever the list loses focus; refreshReminder enables them
        ' again on the next click.
        editMenues(False)
    End Sub

    Private Sub ReminderList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReminderList.MouseClick
        refreshReminder()
    End Sub

    Private Sub AnounceReminder_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnounceReminder.Tick
        anouceReminder()
    End Sub


End Class
