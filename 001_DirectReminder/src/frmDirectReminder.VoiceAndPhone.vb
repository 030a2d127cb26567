' Speaks reminder text through SAPI, either on the local speakers or down a TAPI phone line, and
' drives the key-press menu a called person uses to acknowledge or reschedule a reminder. Each
' reading runs on a worker thread (playthread or phoneThread); the shared flags startedThread and
' startedPhoneThread keep a second reader of the same kind from starting, and the shared field
' inSpeech carries the text to it. When a call connects, the text is built and a pair of timers
' keeps relaunching the phone reader so the prompt repeats. The first key press stops that repeat
' and hands each digit to selectMessage, whose static state tracks the menu for the current call.
' A disconnect stops the repeat and may push the active reminder a few minutes later.
Option Strict On
Option Explicit On
Imports TAPIEXLib
Imports SpeechLib
Imports DirectReminder.curConf
Imports Microsoft.VisualBasic.Logging

Partial Public Class frmDirectReminder
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#Region "Variables"
#Region "Forms"
    'Programs options form
#End Region
#Region "Threads"
    'Threads to execute commands
#End Region
#Region "Booleans"
    'The current call
    'Determines if a call is in progress
    'To determine if it is a scheduled or manual reminder
    'To control the scheduled reminder prompting
    'To specify if a reading thread is running
#End Region

#End Region
#Region "Enumeration for Interface"
#End Region

#End Region


#Region "Voice Procedures"
    'Read text to phone line
    Public Sub readToPhone()
        'Declare variables
        startedPhoneThread = True
        ' The flag is raised again here because PromptTimer_Tick and startPhoneThread set it
        ' before starting this thread, and any other direct caller must also keep later readers
        ' out.
        Dim audioOut As ISpeechMMSysAudio
        '**************************************************************************************
        'Create new objects
        '************************************************************************************'
        Dim oVoice As New SpVoice
        ' After the voice loop below, oToken holds either the matching voice or the last one
        ' enumerated, so the later description check decides which.
        Dim oToken As SpObjectToken = Nothing
        '**************************************************************************************
        'Assign the new voice to the global object
        '************************************************************************************'
        Try
            Me.oVoice = oVoice
            '**************************************************************************************
            'Create the audio output
            '************************************************************************************'
            audioOut = New SpMMAudioOut
            ' Speech goes to the wave-out device of the current call, so it is heard by the called
            ' party and not on the local speakers.
            audioOut.DeviceId = curCall.WaveOutDeviceID        'Get wave out device that api found while using call object   
            '**************************************************************************************
            'Set the output format of the stream
            '************************************************************************************'
            audioOut.Format.Type = SpeechAudioFormatType.SAFT8kHz16BitMono
            '**************************************************************************************
            'Set the output stream for the voice
            '************************************************************************************'
            oVoice.AllowAudioOutputFormatChangesOnNextSet = False
            ' Format changes were disallowed just before this assignment, so the stream keeps the
            ' 8 kHz 16-bit mono format set above instead of taking the engine's own format.
            oVoice.AudioOutputStream = audioOut
            '**************************************************************************************
            'Change voice to choosen one
            '************************************************************************************'
            If inSpeech <> Nothing Then
                ' In VB an empty string compares equal to Nothing, so both skip the reading.
                ' inSpeech is not cleared afterwards, which lets the timer loop speak the same
                ' text again on each repeat.
                inConversation = True
                If True Then
                    ' printEngine is called with True when speech starts and with False when it
                    ' ends, here, in readText and in both stop routines. Its result is not acted
                    ' on.
                    If printEngine(True, oCurConf.programLanguage.curLanguage.speechEngineNumber) Then
                        'Busy message here
                    End If
                End If
                For Each oToken In Me.oVoice.GetVoices("", "")
                    If oToken.GetDescription(0) = oCurConf.choosenEngine Then
                        Exit For
                    End If

                Next
                ' Reached with no match when every enumerated description differs from
                ' choosenEngine. The reading then goes on with the default voice of the new
                ' SpVoice.
                If oToken.GetDescription(0) <> oCurConf.choosenEngine Then
                    StatusBar.Text = oCurConf.programLanguage.curLanguage.selVoiceFailed
                    ' With voice prompts enabled only the status bar reports the failure, since
                    ' nothing is spoken about it on the line; otherwise a two-second message box
                    ' is shown.
                    If oCurConf.enableVoicePrompts Then
                    Else
                        generalMessage(oCurConf.programLanguage.curLanguage.selVoiceFailed, oCurConf.programLanguage.curLanguage.voiceUnavailable, 2000, False, True)
                    End If
                Else
                    Me.oVoice.Voice = oToken
                End If
                oVoice.Rate = oCurConf.savedRate
                oVoice.Volume = oCurConf.savedVolume
                ' Without an async flag Speak blocks this worker thread until the text has been
                ' played. The purge flag drops anything still queued on this voice first.
                oVoice.Speak(inSpeech, SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
                If True Then
                    printEngine(False, oCurConf.programLanguage.curLanguage.speechEngineNumber)
                End If
                inConversation = False
            End If
            '**************************************************************************************
            'FINISHED
            '************************************************************************************'
            ' This clears only the local reference; Me.oVoice still holds the voice.
            oVoice = Nothing
            ' When this method was started by startPhoneThread or PromptTimer_Tick, phoneThread is
            ' the thread running this code, so it is marking itself just before it ends.
            phoneThread.Interrupt()
            phoneThread = Nothing
            ' Cleared last: the timer may start the next repeat only once this reader is done
            ' with phoneThread.
            startedPhoneThread = False
        Catch e As Exception
            ' A failed reading must not keep every later one out.
            startedPhoneThread = False
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub
    'Start reading thread
    Public Sub startReadThread()
        ' Starts a local (speaker) reading of inSpeech on a new thread unless one is already
        ' running. Set inSpeech before calling, because the thread reads it from the field.
        Try
            If startedThread = False Then 'Start thread
                startedThread = True
                ' The flag is set before Start so that a second call arriving before the thread
                ' runs cannot launch another reader.
                playthread = New Threading.Thread(AddressOf Me.readText)
                playthread.Start()
            End If
        Catch e As Exception
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub
    'Start phone thread
    Public Sub startPhoneThread()
        ' Same guard as startReadThread, for the phone reader. selectMessage always sets inSpeech
        ' first and then calls this.
        Try
            If startedPhoneThread = False Then 'Start thread
                startedPhoneThread = True
                phoneThread = New Threading.Thread(AddressOf Me.readToPhone)
                phoneThread.Start()
            End If
        Catch e As Exception
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub
    'The read function that will be called
    Private Sub readText()
        ' No audio output stream is set on this voice, so it speaks on the default output device
        ' rather than the phone line.
        Dim oVoice As New SpVoice
        'Create new objects
        Dim oToken As SpObjectToken = Nothing
        Try
            Me.oVoice = oVoice
            startedThread = True
            'Change voice to choosen one
            If inSpeech <> Nothing Then
                inConversation = True
                If True Then
                    If printEngine(True, oCurConf.programLanguage.curLanguage.speechEngineNumber) Then
                        'Busy message here
                    End If
                End If
                For Each oToken In Me.oVoice.GetVoices("", "")
                    If oToken.GetDescription(0) = oCurConf.choosenEngine Then
                        ' Unlike readToPhone, the voice is also assigned inside the loop on a
                        ' match; the branch at the Else below assigns the same token again.
                        Me.oVoice.Voice = oToken
                        Exit For
                    End If
                Next
                If oToken.GetDescription(0) <> oCurConf.choosenEngine Then
                    StatusBar.Text = oCurConf.programLanguage.curLanguage.selVoiceFailed
                    If oCurConf.enableVoicePrompts Then
                        ' With voice prompts on, the failure is announced aloud on the default
                        ' voice before the reminder itself is read.
                        Me.oVoice.Speak(oCurConf.programLanguage.curLanguage.yourAttPlease & " " & oCurConf.programLanguage.curLanguage.selVoiceFailed, SpeechVoiceSpeakFlags.SVSFDefault)
                    Else
                        generalMessage(oCurConf.programLanguage.curLanguage.selVoiceFailed, oCurConf.programLanguage.curLanguage.voiceUnavailable, 2000, False, True)
                    End If
                Else
                    Me.oVoice.Voice = oToken
                End If
                oVoice.Rate = oCurConf.savedRate
                oVoice.Volume = oCurConf.savedVolume
                ' Rate and volume go on the local variable, which is the same object as Me.oVoice
                ' unless stopRead has already cleared the field.
                oVoice.Speak(inSpeech, SpeechVoiceSpeakFlags.SVSFDefault)
                If True Then
                    printEngine(False, oCurConf.programLanguage.curLanguage.speechEngineNumber)
                End If
                inConversation = False
            End If
            ' Clearing inSpeech makes local readings one-shot; a later startReadThread with no new
            ' text skips straight to the end.
            inSpeech = Nothing
            oVoice = Nothing
            playthread.Interrupt()
            playthread = Nothing
            ' Cleared last, so a reader started now is not the one interrupted above.
            startedThread = False
        Catch e As Exception
            ' A failed reading must not keep every later one out.
            startedThread = False
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub
    'Stop reading
    Public Sub stopRead()
        ' Stops a local reading: the voice is paused and released, and the reading thread is
        ' interrupted and the guard reopened so startReadThread can start a new one.
        Try
            If inConversation Then
                ' Pause halts output on the voice shared with the reader. Clearing the field
                ' afterwards does not release the reader's own local reference.
                oVoice.Pause()
                'Clear memory
                oVoice = Nothing
                If True Then
                    printEngine(False, oCurConf.programLanguage.curLanguage.speechEngineNumber)
                End If
                inConversation = False
            End If
            If startedThread Then 'Stop thread
                ' Interrupt raises a ThreadInterruptedException in the reader if it is blocked in
                ' a managed wait. Its catch then clears startedThread as well.
                playthread.Interrupt()
                playthread = Nothing
                startedThread = False
            End If
            ' A collection is forced so the released COM voice can be finalised now rather than
            ' later.
            GC.Collect()
        Catch e As Exception
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub

    'Stop Prompt
    Private Sub hangUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hangUp.Click
        ' The prompt is silenced before the call is dropped. Any failure in either step is ignored
        ' so the button never raises an error.
        Try
            stopPrompt()
            curCall.Drop()
        Catch ex As Exception

        End Try

    End Sub
    'Stop read
    Private Sub stopPrompt()
        ' Phone counterpart of stopRead, called on hang-up and on every key press. It leaves
        ' startedPhoneThread false, so a new prompt can start at once.
        Try
            If inConversation Then
                oVoice.Pause()
                'Clear memory
                oVoice = Nothing
                If True Then
                    printEngine(False, oCurConf.programLanguage.curLanguage.speechEngineNumber)
                End If
                inConversation = False
            End If
            If startedPhoneThread Then 'Stop thread
                phoneThread.Interrupt()
                phoneThread = Nothing
                startedPhoneThread = False
            End If
            GC.Collect()
        Catch e As Exception
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub
#End Region

#Region "Answer machine"
    'On call connection
    Private Sub mTAPIEx_OnConnected(ByVal sender As Object, ByVal e As AxTAPIEXLib._ITAPIExEvents_OnConnectedEvent) Handles mTAPIEx.OnConnected
        ' The repeat timer first fires after 9.5 s plus the estimated prompt time; with
        ' estimatedPromptTime 20 that is 9500 + 20000 = 29500 ms. No reading starts before that
        ' first tick.
        Try
            'Also add a 9.5 secs for first beep before prompting when a call is answered
            TimerAutomatedAnsweringDevice.Interval = 9500 + (oCurConf.estimatedPromptTime * 1000)
            TimerAutomatedAnsweringDevice.Enabled = True
            ' prepareReminder rebuilds inSpeech from nothing, and retryMsg is then appended, so
            ' the repeated prompt is the opening text followed by the menu message. With every
            ' part disabled, inSpeech is just retryMsg, because Nothing & text gives the text.
            prepareReminder()
            inSpeech = inSpeech & oCurConf.programLanguage.curLanguage.retryMsg
            ' cloop is what lets the timer keep relaunching the phone reader; a key press or a
            ' disconnect clears it.
            cloop = True
            StatusBar.Text = StatusBar.Text & oCurConf.programLanguage.curLanguage.done
            oCurConf.curReminder.trackingMinsPerCall = True
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the opening text of a call in inSpeech, from nothing: the greeting, the date and
    ''' the originator, as they are enabled.
    ''' </summary>
    Private Sub prepareReminder()
        Try
            ' fromMessage is built on every call even when the originator is not included, and it
            ' is kept in a field outside this method.
            fromMessage = oCurConf.programLanguage.curLanguage.from & oCurConf.curReminder.curOwner
            inSpeech = Nothing
            If oCurConf.enableGreetingPrompt Then
                inSpeech = oCurConf.greetingPrompt
            End If
            If oCurConf.enableIncludeDate Then
                ' Two different date phrases are used: forToday follows a greeting, forTodayMsg
                ' opens the text when there is no greeting. Either one is followed by the short
                ' date and ", ".
                If oCurConf.enableGreetingPrompt Then
                    inSpeech = inSpeech & oCurConf.programLanguage.curLanguage.forToday & Now.ToShortDateString & ", "
                Else
                    inSpeech = inSpeech & oCurConf.programLanguage.curLanguage.forTodayMsg & Now.ToShortDateString & ", "
                End If
            End If
            If oCurConf.includeMsgOriginator Then
                inSpeech = inSpeech & fromMessage
            End If
        Catch e As Exception
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub
    'On call disconnection
    Private Sub mTAPIEx_OnDisConnected(ByVal sender As Object, ByVal e As AxTAPIEXLib._ITAPIExEvents_OnDisConnectedEvent) Handles mTAPIEx.OnDisConnected
        Try
            ' Turning off the timer and cloop ends the repeat loop; a reading already in progress
            ' is not stopped here.
            aCallIsInProgress = False
            endCall.Enabled = False
            ' The call is gone, so the prompt is no longer repeated to it.
            TimerAutomatedAnsweringDevice.Enabled = False
            cloop = False
            If oCurConf.curReminder.activeReminder Then
                ' Only the ten disconnect modes listed here lead to rescheduling; any other mode
                ' just ends the call.
                If e.disconnectedMode = 32 Or e.disconnectedMode = 512 Or e.disconnectedMode = 64 Or e.disconnectedMode = 4096 Or e.disconnectedMode = 2 Or e.disconnectedMode = 131072 Or e.disconnectedMode = 2048 Or e.disconnectedMode = 256 Or e.disconnectedMode = 16384 Or e.disconnectedMode = 8192 Then
                    ' The reminder is recorded with the drop-call manager before it is moved.
                    oCurConf.DropCallManager.addCall(oCurConf.curReminder.reminderID)
                    Dim newReminder As New curConf.aReminder
                    Dim newTime As String
                    Dim reminderDate As String
                    newTime = Nothing
                    ' Date and time are read from curReminder here, before it is replaced by an
                    ' empty reminder below, because the reschedule needs the original values.
                    reminderDate = oCurConf.curReminder.curReminderDate
                    ' The new time is CallingMinutes + 5 minutes after the reminder's own time,
                    ' checked against its date. A Nothing result skips the reschedule but still
                    ' clears the current reminder.
                    newTime = validateReminderDate(reminderDate, calculateHour(reminderDate, oCurConf.curReminder.curReminderTime, oCurConf.CallingMinutes + 5))
                    If newTime <> Nothing Then
                        ReminderTA.rescheduleReminderDate(reminderDate, newTime, oCurConf.curReminder.curReminderDate, True, oCurConf.curReminder.curReminderTime)
                        refreshReminderTA()
                    End If
                    MsgNotify.Visible = False
                    ' Replacing curReminder with a new aReminder leaves no active reminder, so a
                    ' later disconnect takes no reschedule path.
                    oCurConf.curReminder = newReminder
                    generalMessage(oCurConf.programLanguage.curLanguage.reschedReminder & "5" & oCurConf.programLanguage.curLanguage.reschedMins, Nothing, 2000, False, True)
                End If
            End If
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

    'On DTMF press
    Private Sub mTAPIEx_OnDTMF(ByVal sender As Object, ByVal e As AxTAPIEXLib._ITAPIExEvents_OnDTMFEvent) Handles mTAPIEx.OnDTMF
        Try
            ' The first key press ends the automatic repeat started on connection. Later presses
            ' find cloop already false.
            If cloop Then
                TimerAutomatedAnsweringDevice.Enabled = False
                cloop = False
            End If
            ' The prompt being read is cut off before the key is acted on, and this also reopens
            ' startedPhoneThread for the reply that selectMessage starts.
            stopPrompt()
            ' The key code is turned into a character and then parsed. A * or # is no digit, so
            ' it goes to the menu's unexpected-key branch.
            selectMessage(If(Char.IsDigit(Chr(e.keyCode)), Integer.Parse(Chr(e.keyCode)), -1))
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub
    'Select message to prompt the user
    Private Sub selectMessage(ByVal digitReceived As Integer)
        'Declare variables
        Static yes As Boolean = False
        ' These statics hold the menu's state of the call in progress: yes means the reminder has
        ' been read out, and countDown means the reschedule menu is active. A new call starts
        ' them afresh.
        Static countDown As Boolean = False
        ' lastPromptMessage is what 0 and unexpected keys replay. On the first key of a call it is
        ' Nothing, so an unexpected key can leave inSpeech Nothing or only the miss-key prompt.
        Static lastPromptMessage As String = Nothing
        Static menuCall As ITAPICall = Nothing
        Try
            ' The call object is compared by reference, so a new call always finds the menu at its
            ' start.
            If menuCall IsNot curCall Then
                yes = False
                countDown = False
                lastPromptMessage = Nothing
                menuCall = curCall
            End If
            ' Rule kept by every branch: countDown is set only while yes is true, and yes is
            ' cleared only together with countDown, so countDown always implies yes. Each branch
            ' sets inSpeech before startPhoneThread, because the reader takes its text from that
            ' field.
            Select Case digitReceived
                Case 0
                    If yes Then
                        'Reprompt
                        inSpeech = lastPromptMessage
                    Else
                        ' Before the reminder has been read, 0 replays the opening menu message
                        ' and records it for later replays.
                        inSpeech = oCurConf.programLanguage.curLanguage.retryMsg
                        lastPromptMessage = oCurConf.programLanguage.curLanguage.retryMsg
                    End If
                    startPhoneThread()
                Case 1
                    'Yes->Acknowledge
                    If yes Then
                        If countDown Then
                            ' In the reschedule menu a digit names the delay; for 1 the reply is
                            ' nextReminder1 & "1" & nextReminder2 and the reminder moves one hour.
                            inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & 1 & oCurConf.programLanguage.curLanguage.nextReminder2
                            startPhoneThread()
                            ' The reply is spoken on the worker thread while the reschedule runs
                            ' here, so both go on at once.
                            rescheduleInterval(curConf.tryInterval.OneHour, False)
                            countDown = False
                            yes = False
                        Else
                            If oCurConf.enableGoodByePrompt Then
                                inSpeech = oCurConf.goodByePrompt
                            Else
                                inSpeech = oCurConf.programLanguage.curLanguage.goodBey
                            End If
                            startPhoneThread()
                            ' In the main menu after the reading, 1 acknowledges: the goodbye is
                            ' spoken and the reminder is acknowledged, then the menu returns to
                            ' its start.
                            acknowledgeReminder()
                            countDown = False
                            yes = False
                        End If
                    ElseIf Not yes Then
                        'yes is false
                        inSpeech = oCurConf.curReminder.curReminder & oCurConf.programLanguage.curLanguage.acknowledgeMsg
                        ' Only the question is stored, not the reminder text, so a later 0 repeats
                        ' the question alone.
                        lastPromptMessage = oCurConf.programLanguage.curLanguage.acknowledgeMsg
                        startPhoneThread()
                        yes = True
                    End If
                ' Before the reminder is read, 2, 3 and 4 each postpone it automatically by 10, 15
                ' and 30 minutes, show the matching message and say goodbye.
                Case 2
                    If yes Then
                        'yes is true
                        If countDown Then
                            inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & 2 & oCurConf.programLanguage.curLanguage.nextReminder2
                            startPhoneThread()
                            rescheduleInterval(curConf.tryInterval.TwoHours, False)
                            countDown = False
                            yes = False
                        Else
                            'Count down is false
                            remainingTries(True)
                        End If
                    Else
                        'yes is false
                        rescheduleInterval(curConf.autoInterval.Ten_Minutes, True)
                        generalMessage(oCurConf.programLanguage.curLanguage.reschedReminder & "10" & oCurConf.programLanguage.curLanguage.reschedMins, Nothing, 2000, False, True)
                        inSpeech = oCurConf.programLanguage.curLanguage.goodBey
                        startPhoneThread()
                        countDown = False
                        yes = False
                    End If
                Case 3
                    'Reschedule
                    If yes Then
                        If countDown Then
                            inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & 3 & oCurConf.programLanguage.curLanguage.nextReminder2
                            startPhoneThread()
                            rescheduleInterval(curConf.tryInterval.ThreeHours, False)
                            countDown = False
                            yes = False
                        Else
                            inSpeech = oCurConf.programLanguage.curLanguage.reschedulingMsg
                            lastPromptMessage = oCurConf.programLanguage.curLanguage.reschedulingMsg
                            startPhoneThread()
                            ' 3 after the reading opens the reschedule menu, in which digits 1 to
                            ' 9 pick the delay for the reminder.
                            countDown = True
                        End If
                    Else
                        'yes is false
                        rescheduleInterval(curConf.autoInterval.Fifteen_Minutes, True)
                        generalMessage(oCurConf.programLanguage.curLanguage.reschedReminder & "15" & oCurConf.programLanguage.curLanguage.reschedMins, Nothing, 2000, False, True)
                        inSpeech = oCurConf.programLanguage.curLanguage.goodBey
                        startPhoneThread()
                        countDown = False
                        yes = False
                    End If
                Case 4
                    'Remind me later
                    If yes Then
                        If countDown Then
                            inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & 4 & oCurConf.programLanguage.curLanguage.nextReminder2
                            startPhoneThread()
                            rescheduleInterval(curConf.tryInterval.FourHours, False)
                            countDown = False
                            yes = False
                        Else
                            ' 4 after the reading reads the reminder and its question again
                            ' without changing state.
                            inSpeech = oCurConf.curReminder.curReminder & oCurConf.programLanguage.curLanguage.acknowledgeMsg
                            lastPromptMessage = oCurConf.programLanguage.curLanguage.acknowledgeMsg
                            startPhoneThread()
                        End If
                    Else
                        'if yes is false
                        rescheduleInterval(curConf.autoInterval.Half_Hour, True)
                        generalMessage(oCurConf.programLanguage.curLanguage.reschedReminder & "30" & oCurConf.programLanguage.curLanguage.reschedMins, Nothing, 2000, False, True)
                        inSpeech = oCurConf.programLanguage.curLanguage.goodBey
                        startPhoneThread()
                        countDown = False
                        yes = False
                    End If
                Case 5
                    'Root
                    If yes Then
                        ' 5 acts only in the reschedule menu; in any other state it is ignored and
                        ' nothing is spoken.
                        If countDown Then
                            inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & 5 & oCurConf.programLanguage.curLanguage.nextReminder2
                            startPhoneThread()
                            rescheduleInterval(curConf.tryInterval.FiveHours, False)
                            countDown = False
                            yes = False
                        Else

                        End If
                    Else
                        'remind me later
                    End If
                Case 6
                    ' Checking countDown alone is enough for 6 to 8, since countDown implies yes.
                    If countDown Then
                        ' The reply for the next day ends with the current time of day, from Now
                        ' at the moment the key is handled.
                        inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & oCurConf.programLanguage.curLanguage.tomorrow & Now.ToShortTimeString
                        startPhoneThread()
                        rescheduleInterval(curConf.tryInterval.NextDay, False)
                        countDown = False
                        yes = False
                    End If
                Case 7
                    If countDown Then
                        inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & oCurConf.programLanguage.curLanguage.oneMoreWeek
                        startPhoneThread()
                        rescheduleInterval(curConf.tryInterval.Weekly, False)
                        countDown = False
                        yes = False
                    End If
                Case 8
                    If countDown Then
                        inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & oCurConf.programLanguage.curLanguage.oneMoreMonth
                        startPhoneThread()
                        rescheduleInterval(curConf.tryInterval.Monthly, False)
                        countDown = False
                        yes = False
                    End If
                Case 9
                    If yes Then
                        If countDown Then
                            inSpeech = oCurConf.programLanguage.curLanguage.nextReminder1 & oCurConf.programLanguage.curLanguage.oneMoreYear
                            startPhoneThread()
                            rescheduleInterval(curConf.tryInterval.Yearly, False)
                            countDown = False
                            yes = False
                        End If
                    End If
                ' This covers -1 from * or #, and any other value, and replays the last prompt,
                ' led by the miss-key prompt when that is enabled.
                Case Else
                    If oCurConf.enableMissKeyPrompt Then
                        inSpeech = oCurConf.missKeyPrompt & " " & lastPromptMessage
                    Else
                        inSpeech = lastPromptMessage
                    End If
                    startPhoneThread()
            End Select
        Catch e As Exception
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub

    Private Sub Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Options.Click
        runOptions()
    End Sub
    'Reminder timer
    Private Sub TimerAutomatedAnsweringDevice_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAutomatedAnsweringDevice.Tick
        Try
            ' After the first long wait the timer checks every 100 ms, so the prompt is relaunched
            ' shortly after each reading ends, for as long as cloop holds.
            TimerAutomatedAnsweringDevice.Interval = 100
            ' PromptTimer is enabled only while no phone reader runs, so a repeat never overlaps a
            ' reading; the gap between repeats is up to 100 ms plus the PromptTimer interval.
            If cloop And Not startedPhoneThread Then
                PromptTimer.Enabled = True
            End If
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub
    'Prompt timer
    Private Sub PromptTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PromptTimer.Tick
        Try
            ' PromptTimer fires once per enable. The flag is checked again because a key press may
            ' have started a reader after the repeat timer enabled this one.
            PromptTimer.Enabled = False
            If Not startedPhoneThread Then
                'Start phone thread
                startedPhoneThread = True
                phoneThread = New Threading.Thread(AddressOf Me.readToPhone)
                phoneThread.Start()
            End If
        Catch ex As Exception
            If False Then
                mDebug.WriteTest(ex.ToString, Application.ProductName, True)
                MsgBox(ex.ToString)
            End If
        End Try
    End Sub

#End Region

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        runOptions()
    End Sub

    'Handle options form
    Private Sub runOptions()
        'Call window
        Static firstTime As Boolean = False
        Try
            ' A minimised main window cannot centre the dialog, so the screen is used and no owner
            ' is set.
            If Me.WindowState = FormWindowState.Minimized Then
                setOptions.StartPosition = FormStartPosition.CenterScreen
            Else
                setOptions.StartPosition = FormStartPosition.CenterParent
                setOptions.Owner = Me
            End If
            setOptions.inConf = oCurConf
            ' firstTime is true once the device list has been filled, so passDevices runs only on
            ' the first opening; later openings only refresh the cancel caption.
            If Not firstTime Then
                passDevices(setOptions.cbxDevices)
                firstTime = True
            Else
                setOptions.cmdCancel.Text = oCurConf.programLanguage.curLanguage.cancelBtn
            End If

            ' ShowDialog is modal, so selectDevice runs only after the options form closes,
            ' picking up any device change made there.
            setOptions.ShowDialog()

            selectDevice(ComboDevice)
        Catch e As Exception
            ' After a failure the device list is filled again on the next opening.
            firstTime = False
            If False Then
                mDebug.WriteTest(e.ToString, Application.ProductName, True)
                MsgBox(e.ToString)
            End If
        End Try
    End Sub

End Class
