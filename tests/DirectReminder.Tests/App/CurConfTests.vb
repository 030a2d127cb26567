Imports System.IO
Imports Microsoft.Win32
Imports DirectReminder
Imports Xunit

''' <summary>
''' curConf: the day arithmetic the schedules and the calendar rest on, the tooltip wrap,
''' settings that survive a restart (a new curConf reads what the setters wrote) and the defaults
''' restored.
''' </summary>
Public Class CurConfTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Fact>
    Public Sub CalcDaysGivesTheDaysOfEachInterval()
        Assert.Equal(1, curConf.calcDays(curConf.backupInterval.Daily))
        Assert.Equal(7, curConf.calcDays(curConf.backupInterval.Weekly))
        Assert.Equal(14, curConf.calcDays(curConf.updateInterval.Biweekly))
        Assert.Equal(30, curConf.calcDays(curConf.updateInterval.Monthly))
    End Sub

    <Fact>
    Public Sub DaysOfWeekLessOneIsTheWeekdayOfTheFirst()
        For month As Integer = 1 To 12
            For day As Integer = 1 To 6
                Dim d As New Date(2025, month, day)
                Assert.Equal(CInt(New Date(2025, month, 1).DayOfWeek), curConf.daysOfWeek(CInt(d.DayOfWeek), d.Day) - 1)
            Next
        Next
    End Sub

    <Fact>
    Public Sub ToParagraphWrapsAtTheSpaces()
        Assert.Equal("Call the" & vbCrLf & "dentist" & vbCrLf & "tomorrow", curConf.toParagraph("Call the dentist tomorrow", 8))
    End Sub

    <Fact>
    Public Sub SettingsAreReadBackByANewCurConf()
        ' From the defaults: the Options tests store every setting, the prompts' texts among them.
        Dim conf As New curConf(True, Nothing, Nothing)
        ' The window's place and state, which the defaults keep and the next start opens with.
        Dim positionX As Integer = conf.positionX, maximized As Boolean = conf.maximized
        Try
            conf.positionX = 120
            conf.maximized = True
            conf.selectedUpdate = curConf.updateInterval.Monthly
            conf.timeReminderInterval = curConf.timeInterval.At_45_Minutes
            conf.closeToTaskBar = True
            conf.CallingMinutes = 7
            conf.selectedDevice = "Modem 2"
            conf.enableGoodByePrompt = False
            conf.greetingPrompt = "Hi there"
            conf.curLanguage = language.Language.Español
            conf.savedRate = -3
            conf.backupIntervalProperty = curConf.backupInterval.Biweekly
            conf.nextBackupDate = "5/6/2030"

            Dim read As New curConf()
            Assert.Equal(120, read.positionX)
            Assert.True(read.maximized)
            Assert.Equal(curConf.updateInterval.Monthly, read.selectedUpdate)
            Assert.Equal(curConf.timeInterval.At_45_Minutes, read.timeReminderInterval)
            Assert.True(read.closeToTaskBar)
            Assert.Equal(7, read.CallingMinutes)
            Assert.Equal("Modem 2", read.selectedDevice)
            Assert.False(read.enableGoodByePrompt)
            Assert.Equal("Hi there", read.greetingPrompt)
            Assert.Equal(language.Language.Español, read.curLanguage)
            Assert.Equal(-3, read.savedRate)
            Assert.Equal(curConf.backupInterval.Biweekly, read.backupIntervalProperty)
            Assert.Equal("5/6/2030", read.nextBackupDate)
            ' Not stored: the stored language's text, and the program speaks that language.
            Assert.Equal("C0A", read.programLanguage.curLanguage.speechEngineNumber)
            Assert.Equal(read.programLanguage.curLanguage.missKeyPrompt, read.missKeyPrompt)
        Finally
            conf = New curConf(True, Nothing, Nothing)
            conf.positionX = positionX
            conf.maximized = maximized
        End Try
    End Sub

    <Fact>
    Public Sub RestoringDefaultsKeepsDeviceAndVoice()
        Dim conf As New curConf()
        Try
            conf.CallingMinutes = 9
            conf.goodByePrompt = "Bye"
            conf.curLanguage = language.Language.Español
            conf = New curConf(True, "Modem 1", "Voice A")

            Dim read As New curConf()
            Assert.Equal("Modem 1", read.selectedDevice)
            Assert.Equal("Voice A", read.choosenEngine)
            Assert.Equal(5, read.CallingMinutes)
            Assert.Equal(language.Language.English, read.curLanguage)
            Assert.Equal(New language.dLanguage().goodByePrompt, read.goodByePrompt)
        Finally
            ' No voice chosen: the program's next start chooses the first one.
            conf = New curConf(True, Nothing, Nothing)
        End Try
    End Sub
End Class
