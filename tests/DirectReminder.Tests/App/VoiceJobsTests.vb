Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports DirectReminder
Imports Xunit

''' <summary>
''' Jobs 13 to 16 on the running main form: play a reminder and stop it, call its phone, announce
''' a due reminder and call its cell phone, announce the time. What is spoken and dialed is what
''' the stand-ins write to standard output; the callee's keys are TAPIEX_KEYS, read at dialing.
''' </summary>
Public Class VoiceJobsTests
    Implements IDisposable

    Private Shared ReadOnly m_said As New Text.StringBuilder
    Private Shared ReadOnly m_out As TextWriter = TextWriter.Synchronized(New StringWriter(m_said))
    ''' <summary>The minute of the last reminder announced here: one is announced a minute.</summary>
    Private Shared m_lastMinute As Integer = -1
    Private ReadOnly m_console As TextWriter = Console.Out

    Public Sub New()
        TestEnv.Init()
        Console.SetOut(m_out)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(m_console)
        Environment.SetEnvironmentVariable("TAPIEX_KEYS", Nothing)
    End Sub

    Private Shared Function Lines() As String()
        SyncLock m_out
            Return m_said.ToString().Split(ControlChars.Lf)
        End SyncLock
    End Function

    Private Shared Function Said(ByVal text As String) As Boolean
        Return Lines().Any(Function(l) l.Contains(text))
    End Function

    Private Shared Function Texts(ByVal f As frmDirectReminder) As language.dLanguage
        Return f.oCurConf.programLanguage.curLanguage
    End Function

    ''' <summary>A reminder of a new participant at that time; returns the participant.</summary>
    Private Shared Function NewRow(ByVal f As frmDirectReminder, ByVal job As String, ByVal d As Date, Optional ByVal onCell As Boolean = True) As String
        Dim owner As String = job & "-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        AppHarness.Ui(Sub() f.ReminderTA.Insert("Any Type", owner, d.ToShortDateString, d.ToShortTimeString, 3, 3, onCell, False, "555" & New Random().Next(1000, 9999), True, "text of " & owner, Now.ToShortDateString, Now.ToShortTimeString, d.Day, d.Month, d.Year))
        Return owner
    End Function

    ''' <summary>
    ''' A reminder due now, in a minute no test here announced one, with time left to announce it.
    ''' On the cell phone it is called at once (CallingMinutes 0) and the callee presses the keys.
    ''' </summary>
    Private Shared Function DueNow(ByVal f As frmDirectReminder, ByVal onCell As Boolean, Optional ByVal keys As String = Nothing) As String
        Do While Now.Minute = m_lastMinute Or Now.Second > 50
            Threading.Thread.Sleep(500)
        Loop
        m_lastMinute = Now.Minute
        Environment.SetEnvironmentVariable("TAPIEX_KEYS", keys)
        If onCell Then AppHarness.Ui(Sub() f.oCurConf.CallingMinutes = 0)
        Return NewRow(f, "Due", Now, onCell)
    End Function

    ''' <summary>Shows the active reminders in the list and clicks the participant's row.</summary>
    Private Shared Sub ShowAndSelectRow(ByVal f As frmDirectReminder, ByVal owner As String)
        AppHarness.Ui(Sub()
                          If f.showCalendar Then f.displayCalendar.PerformClick()
                          f.oCurConf.curSelectedReminderType = Texts(f).anyType
                          f.refreshReminderTA()
                      End Sub)
        AppHarness.SelectRow(f, owner)
    End Sub

    <Fact>
    Public Sub PlayReadsTheSelectedReminderWithTheDefaultVoiceAndPlaysAgainAfterStop()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = NewRow(f, "Play", Now.Date.AddDays(5).AddHours(9))
        ShowAndSelectRow(f, owner)
        AppHarness.Ui(Sub() f.PlayReminder.PerformClick())
        Assert.True(AppHarness.WaitUntil(Function() Said("text of " & owner)))
        ' Load chose the first voice as the default, so the reading names it.
        Assert.StartsWith("espeak-ng -v ", Lines().First(Function(l) l.Contains("text of " & owner)))
        AppHarness.Ui(Sub() f.StopReminder.PerformClick())
        AppHarness.Ui(Sub() f.txtReminder.Text = "again " & owner)
        AppHarness.Ui(Sub() f.PlayReminderToolStripMenuItem.PerformClick())
        Assert.True(AppHarness.WaitUntil(Function() Said("again " & owner)))
    End Sub

    <Fact>
    Public Sub CallButtonDialsReadsTheReminderTakesTheKeysAndHangsUp()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = NewRow(f, "Call", Now.Date.AddDays(5).AddHours(10))
        Dim dialed As String = "MakeCall " & AppHarness.Row(f, owner).CellNumber
        Dim read As String = "text of " & owner & ".  " & Texts(f).acknowledgeMsg
        ShowAndSelectRow(f, owner)
        ' 1 reads the reminder; the call is hung up there.
        Environment.SetEnvironmentVariable("TAPIEX_KEYS", "1")
        AppHarness.Ui(Sub() f.CallReminder.PerformClick())
        Assert.True(AppHarness.WaitUntil(Function() Said(dialed)))
        Assert.True(AppHarness.WaitUntil(Function() Said(read), 20))
        AppHarness.Ui(Sub() f.hangUp.PerformClick())
        ' Lines said from here on (the last line is the one being written).
        Dim mark As Integer = Lines().Length - 1, greeting As Boolean = f.oCurConf.enableGreetingPrompt
        Try
            ' With the greeting off, Play reads the reminder, and nothing the call left.
            AppHarness.Ui(Sub()
                              f.oCurConf.enableGreetingPrompt = False
                              f.PlayReminder.PerformClick()
                          End Sub)
            Assert.True(AppHarness.WaitUntil(Function() Lines().Skip(mark).Any(Function(l) l.EndsWith("text of " & owner))))
            Assert.DoesNotContain(Texts(f).acknowledgeMsg, Lines().Skip(mark).First(Function(l) l.EndsWith("text of " & owner)))
        Finally
            AppHarness.Ui(Sub() f.oCurConf.enableGreetingPrompt = greeting)
        End Try
        ' The next call starts afresh: 1 reads the reminder, then 1 acknowledges it (for a listed
        ' reminder, a test).
        Environment.SetEnvironmentVariable("TAPIEX_KEYS", "11")
        mark = Lines().Length - 1
        AppHarness.Ui(Sub() f.CallReminder.PerformClick())
        Assert.True(AppHarness.WaitUntil(Function() Lines().Skip(mark).Any(Function(l) l.Contains(f.oCurConf.goodByePrompt)), 20))
        Dim secondCall() As String = Lines().Skip(mark).ToArray()
        Assert.InRange(Array.FindIndex(secondCall, Function(l) l.Contains(read)), 0, Array.FindIndex(secondCall, Function(l) l.Contains(f.oCurConf.goodByePrompt)))
        Assert.True(AppHarness.WaitUntil(Function() f.StatusBar.Text = Texts(f).acknowledgeSucessful, 20))
        AppHarness.Ui(Sub() f.hangUp.PerformClick())
        ' The call is over, so the next one is dialed; answered and hung up before any key, its
        ' prompt is no longer repeated.
        Environment.SetEnvironmentVariable("TAPIEX_KEYS", "1")
        AppHarness.Ui(Sub() f.CallReminder.PerformClick())
        Assert.True(AppHarness.WaitUntil(Function() Lines().Count(Function(l) l.Trim() = dialed) = 3))
        Assert.True(AppHarness.WaitUntil(Function() f.StatusBar.Text.EndsWith(Texts(f).isBeingDialed)))
        Assert.True(AppHarness.WaitUntil(Function() f.StatusBar.Text.EndsWith(Texts(f).done)))
        AppHarness.Ui(Sub() f.HangUpToolStripMenuItem.PerformClick())
        Assert.True(AppHarness.WaitUntil(Function() Not f.TimerAutomatedAnsweringDevice.Enabled))
    End Sub

    <Fact>
    Public Sub DueReminderIsAnnouncedByBalloonAndVoiceAndTheBalloonAcknowledgesIt()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim owner As String = DueNow(f, False)
        Assert.True(AppHarness.WaitUntil(Function() f.MsgNotify.BalloonTipText = "text of " & owner & ".  "))
        Assert.True(AppHarness.WaitUntil(Function() Said(Texts(f).forTodayMsg & Now.ToShortDateString & ", text of " & owner)))
        ' A click on the balloon asks; Yes acknowledges, after a box with the reminder's time.
        AppHarness.Post(Sub() AppHarness.Raise(Application.OpenForms.Cast(Of Form).First(Function(b) b.GetType().Name = "BalloonWindow"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Assert.Equal(Texts(f).toAcknowledgeQuestion, AppHarness.CloseMessageBox(DialogResult.Yes))
        AppHarness.CloseMessageBox()
        Assert.True(AppHarness.WaitUntil(Function() Not AppHarness.Row(f, owner).Active))
        ' endCall, set off to hang up, would end the next test's call.
        Assert.True(AppHarness.WaitUntil(Function() Not f.endCall.Enabled))
    End Sub

    ''' <summary>
    ''' The call to the cell phone moves the reminder: key 2 (retry), a time chosen from the
    ''' rescheduling menu (1 reads, 3 opens the menu, 1 is one hour, 4 four hours; a 1 after that
    ''' reads it again), or nobody answering.
    ''' </summary>
    <Theory>
    <InlineData("2", 10)>
    <InlineData("131", 60)>
    <InlineData("1341", 240)>
    <InlineData(Nothing, 5)>
    Public Sub DueReminderCallsTheCellAndIsMovedOnRetryOrNoAnswer(ByVal keys As String, ByVal minutes As Integer)
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim calling As Integer = f.oCurConf.CallingMinutes
        Dim owner As String = DueNow(f, True, keys)
        Dim due As ProgramDS.ReminderRow = AppHarness.Row(f, owner)
        Try
            Assert.True(AppHarness.WaitUntil(Function() Said("MakeCall " & due.CellNumber)))
            Assert.True(AppHarness.WaitUntil(Function() AppHarness.Row(f, owner).Hora <> due.Hora, 25))
            Assert.Equal(Date.Parse(due.Hora).AddMinutes(minutes).ToShortTimeString, AppHarness.Row(f, owner).Hora)
            Assert.True(AppHarness.Row(f, owner).Active)
            ' The menu's choice is said in the hours it set.
            If minutes = 60 Then Assert.True(AppHarness.WaitUntil(Function() Said(Texts(f).nextReminder1 & 1 & Texts(f).nextReminder2)))
            If minutes = 240 Then Assert.True(AppHarness.WaitUntil(Function() Lines().SkipWhile(Function(l) Not l.Contains(Texts(f).nextReminder1 & 4 & Texts(f).nextReminder2)).Any(Function(l) l.Contains(Texts(f).acknowledgeMsg))))
            ' After a key endCall hangs up; a call nobody answers has ended.
            If keys IsNot Nothing Then Assert.True(AppHarness.WaitUntil(Function() f.StatusBar.Text = Texts(f).callTerminated, 15))
        Finally
            ' Moved, it would come due again during later tests.
            AppHarness.Ui(Sub()
                              f.oCurConf.CallingMinutes = calling
                              f.ReminderTA.deactivatebyID(False, due.ReminderID)
                          End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub TimeIsAnnouncedAtTheChosenInterval()
        Dim f As frmDirectReminder = AppHarness.Main()
        Dim interval As curConf.timeInterval = f.oCurConf.timeReminderInterval
        AppHarness.Ui(Sub()
                          f.oCurConf.timeReminderInterval = curConf.timeInterval.Five_Minutes
                          f.oCurConf.enableTimeReminder = True
                      End Sub)
        Try
            ' At the next minute that is a multiple of five: at most five minutes away.
            Dim prompt As String = Texts(f).anounceTimePrompt
            Assert.True(AppHarness.WaitUntil(Function() Said(prompt), 5 * 60 + 5))
            Dim told As String = AppHarness.Ui(Function() f.StatusBar.Text)
            Assert.StartsWith(prompt, told)
            Assert.Equal(0, Date.Parse(told.Substring(prompt.Length)).Minute Mod 5)
            ' A reminder waiting through the next minute holds the announcements back only while
            ' it waits: the next comes five minutes on.
            Dim first As Date = Date.Parse(told.Substring(prompt.Length))
            AppHarness.Ui(Sub() f.oCurConf.curReminder.activeReminder = True)
            Try
                Do While Now < first.AddMinutes(2)
                    Threading.Thread.Sleep(500)
                Loop
            Finally
                AppHarness.Ui(Sub() f.oCurConf.curReminder.activeReminder = False)
            End Try
            Assert.True(AppHarness.WaitUntil(Function() Said(prompt & first.AddMinutes(5).ToShortTimeString), 4 * 60))
        Finally
            AppHarness.Ui(Sub()
                              f.oCurConf.enableTimeReminder = False
                              f.oCurConf.timeReminderInterval = interval
                          End Sub)
        End Try
    End Sub
End Class
