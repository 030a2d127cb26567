Imports System.IO
Imports Xunit
Imports DirectReminder.ProgramDSTableAdapters

''' <summary>
''' The table adapters on a data file made with sqlite3 from the shipped schema
''' (001_DirectReminder/data/DirectReminder.sql) in a temporary folder, reached with the program's
''' Jet connection string (backslashes and all).
''' </summary>
Public Class DatabaseTests
    Private ReadOnly m_connection As String
    ''' <summary>
    ''' The date and time texts are read once per test so that every insert and lookup compares the
    ''' same strings; the announcement queries match these columns as text, so reading Now again
    ''' could cross a minute and miss the row.
    ''' </summary>
    Private ReadOnly m_date As String = Now.ToShortDateString
    Private ReadOnly m_time As String = Now.ToShortTimeString

    Public Sub New()
        TestEnv.Init()
        ' Each test instance gets its own folder and data file, so a test starts from the schema's
        ' rows only; the type test below counts on exactly one shipped row per language table.
        Dim folder As String = TestEnv.NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "data"))
        AppHarness.MakeDataFile(Path.Combine(folder, "data/DirectReminder.mad"))
        ' The folder and file are joined with backslashes, as the program itself writes the Jet
        ' path, so the adapters are exercised with that form of path.
        m_connection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\data\DirectReminder.mad"
    End Sub

    ''' <summary>
    ''' Returns a new adapter whose connection points at this test's file before any query runs on
    ''' it.
    ''' </summary>
    Private Function Reminders() As ReminderTableAdapter
        Dim ta As New ReminderTableAdapter
        ta.Connection.ConnectionString = m_connection
        Return ta
    End Function

    <Fact>
    Public Sub EditJobsChangeOnlyTheRowTheyName()
        Dim ta As ReminderTableAdapter = Reminders()
        ' The last three arguments are day, month, year: 2, 1, 2030 matches the date text
        ' "1/2/2030". The second row's cell number is Nothing, which retrieveCellNumber must hand
        ' back as null.
        ta.Insert("Work", "Ann", "1/2/2030", "9:00 AM", 3, 2, True, False, "555", True, "Meet", "1/1/2030", "8:00 AM", 2, 1, 2030)
        ta.Insert("Home", "Bob", "1/3/2030", "9:00 AM", 1, 1, False, False, Nothing, True, "Call", "1/1/2030", "8:00 AM", 3, 1, 2030)
        Dim ds As New ProgramDS
        ' Fill returns the number of rows read, so 2 also shows the file held no reminders before.
        Assert.Equal(2, ta.Fill(ds.Reminder))
        Dim id As Integer = ds.Reminder(0).ReminderID, other As Integer = ds.Reminder(1).ReminderID
        ' The edit form hands on year, month, day in that order.
        Assert.Equal(1, ta.updateReminderByID("Home", "Cy", "5/6/2031", "7:00 PM", 4, 5, False, True, "777", True, "Moved", "1/4/2030", "9:30 AM", 2031, 5, 6, id))
        ' These three single-column writes run after the full update, so the row read back has
        ' "5/7/2031", "7:30 PM" and "Edited", while onDay keeps the 6 written by
        ' updateReminderByID.
        ta.changeDate("5/7/2031", id)
        ta.changeTime("7:30 PM", id)
        ta.reminderUpdate("Edited", id)
        Dim row As ProgramDS.ReminderRow = ta.GetAllReminderRows().FindByReminderID(id)
        Assert.Equal({"Home", "Cy", "5/7/2031", "7:30 PM", "Edited", "777"}, {row.ReminderType, row.Participant, row.laFecha, row.Hora, row.Reminder, row.CellNumber})
        Assert.Equal({2031, 5, 6, 4, 5}, {row.onYear, row.onMonth, row.onDay, row.Tries, row.TryInterval})
        Assert.Equal({False, True}, {row.OnCell, row.VoiceSMS})
        ' The untouched row keeps its participant and its null cell number, showing the edits were
        ' limited to the named ID.
        Assert.Equal("Bob", ta.retrieveParticipant(other))
        Assert.Null(ta.retrieveCellNumber(other))

        ' After deactivating the edited row, only Bob's "Home" row stays active, so both active
        ' queries count 1 while GetAllReminderRows still counts the inactive row as well.
        Assert.Equal(1, ta.deactivatebyID(False, id))
        Assert.Equal(1, ta.getReminderRows("Home", True).Count)
        Assert.Equal(1, ta.GetActiveReminders(True).Count)
        Assert.Equal(2, ta.GetAllReminderRows().Count)
        Assert.Equal(1, ta.deletePermanently(id))
        ' A deleted ID gives Nothing rather than an error, and the other row's text is still
        ' there.
        Assert.Null(ta.retrieveReminder(id))
        Assert.Equal("Call", ta.retrieveReminder(other))
    End Sub

    <Fact>
    Public Sub AnnouncementFindsTheDueReminderByItsDateAndTimeText()
        Dim ta As ReminderTableAdapter = Reminders()
        ' A free slot is Nothing, as validateReminderDate tests it.
        Assert.True(ta.validateReminderTime(m_date, m_time, True) = Nothing)
        ' Stored active with the shared date and time texts, on cell True, tries 3 and interval 2,
        ' which the announcement queries below read back one column at a time.
        ta.Insert("Work", "Ann", m_date, m_time, 3, 2, True, False, "555", True, "Meet", m_date, m_time, Now.Day, Now.Month, Now.Year)
        Assert.False(ta.validateReminderTime(m_date, m_time, True) = Nothing)
        Assert.Equal(1, ta.countReminders(True).Value)

        Assert.Equal("Meet", ta.anounceReminder(True, m_date, m_time))
        Assert.True(Boolean.Parse(ta.anounceOnCell(True, m_date, m_time)))
        Assert.Equal({"555", "Ann"}, {CStr(ta.anounceCellNumber(True, m_date, m_time)), CStr(ta.anounceParticipant(True, m_date, m_time))})
        Assert.Equal({3, 2}, {CInt(ta.anounceTries(True, m_date, m_time)), CInt(ta.anounceInterval(True, m_date, m_time))})
        Assert.Equal(ta.GetAllReminderRows()(0).ReminderID, CInt(ta.anounceReminderID(True, m_date, m_time)))
        ' The first argument selects by the active flag, so asking for inactive rows finds nothing
        ' in that slot.
        Assert.Null(ta.anounceReminder(False, m_date, m_time))

        ' A retry writes the tries back through Date values parsed from the same text.
        Assert.Equal(1, ta.updateReminder(2, 2, True, Date.Parse(m_date), True, Date.Parse(m_time)))
        Assert.Equal(2, CInt(ta.anounceTries(True, m_date, m_time)))
        ' Five minutes past the slot; rescheduling moves the row there, so the old slot answers
        ' Nothing and the row is then deactivated at the new time.
        Dim later As String = Date.Parse(m_time).AddMinutes(5).ToShortTimeString
        Assert.Equal(1, ta.rescheduleReminderDate(m_date, later, m_date, True, m_time))
        Assert.Null(ta.anounceReminder(True, m_date, m_time))
        Assert.Equal(1, ta.deActivateReminder(False, m_date, True, later))
        Assert.Null(ta.anounceReminder(True, m_date, later))
        ' With the only reminder inactive, the active count falls to 0.
        Assert.Equal(0, ta.countReminders(True).Value)
    End Sub

    <Fact>
    Public Sub TypesAreAddedAndDeletedInTheTableOfEachLanguage()
        Dim ds As New ProgramDS
        ' English and Spanish reminder types live in separate tables, each with its own adapter
        ' and connection.
        Dim english As New ReminderTypeTableAdapter, spanish As New TipoDeMensajeTableAdapter
        english.Connection.ConnectionString = m_connection
        spanish.Connection.ConnectionString = m_connection
        Assert.Equal(1, english.Insert("Work"))
        Assert.Equal(1, spanish.Insert("Trabajo"))
        Assert.Equal(2, english.Fill(ds.ReminderType))
        Assert.Equal(2, spanish.Fill(ds.TipoDeMensaje))
        ' The shipped "any type" rows come first.
        Assert.Equal({"Any Type", "Work"}, {ds.ReminderType(0).ReminderType, ds.ReminderType(1).ReminderType})
        Assert.Equal({"Todos Juntos", "Trabajo"}, {ds.TipoDeMensaje(0).TipoDeMensaje, ds.TipoDeMensaje(1).TipoDeMensaje})

        Assert.Equal(1, english.deleteReminderType("Work"))
        Assert.Equal(1, spanish.deleteTipoDeMensaje("Trabajo"))
        ' The counts of 1 depend on Fill clearing each table before reading, leaving only the
        ' shipped row after the delete.
        english.Fill(ds.ReminderType)
        spanish.Fill(ds.TipoDeMensaje)
        Assert.Equal(1, ds.ReminderType.Count)
        Assert.Equal(1, ds.TipoDeMensaje.Count)
    End Sub
End Class
