Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace ProgramDSTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of the Reminder table.
    '''Dates and times are kept as the text the program writes (short date, short time) and are
    '''found by text equality.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True)> _
    Partial Public Class ReminderTableAdapter
        Inherits TableAdapterBase

        ''' <summary>
        ''' Lists the Reminder columns in a fixed order. Every fill method of this adapter starts
        ''' from this text and only appends a WHERE clause, so a column added here reaches all of
        ''' them.
        ''' </summary>
        Private Const selectReminder As String = "SELECT ReminderID, ReminderType, Participant, laFecha, Hora, Tries, TryInterval, OnCell, VoiceSMS, CellNumber, Active, Reminder, dateCreated, onDay, onMonth, onYear, TimeCreated FROM Reminder"
        ''' <summary>
        ''' Starts with " FROM Reminder" so a caller prepends "SELECT &lt;column&gt;". The three
        ''' placeholders take Active, laFecha and Hora in that order, which is the argument order of
        ''' every anounce method.
        ''' </summary>
        Private Const whereDue As String = " FROM Reminder WHERE Active = ? AND laFecha = ? AND Hora = ?"

        ''' <summary>
        ''' Honors ClearBeforeFill, so with it off the rows are appended to those already in the
        ''' table. Returns the number of rows the adapter added.
        ''' </summary>
        Public Overloads Overridable Function Fill(ByVal dataTable As ProgramDS.ReminderDataTable) As Integer
            Return FillTable(Me.Connection, dataTable, Me.ClearBeforeFill, selectReminder)
        End Function

        ''' <summary>
        ''' The table is always new, so True for clearing changes nothing. Active is bound to the
        ''' single placeholder.
        ''' </summary>
        Public Overloads Overridable Function GetActiveReminders(ByVal Active As Boolean) As ProgramDS.ReminderDataTable
            Dim dataTable As New ProgramDS.ReminderDataTable
            FillTable(Me.Connection, dataTable, True, selectReminder & " WHERE Active = ?", Active)
            Return dataTable
        End Function

        Public Overloads Overridable Function GetAllReminderRows() As ProgramDS.ReminderDataTable
            Dim dataTable As New ProgramDS.ReminderDataTable
            FillTable(Me.Connection, dataTable, True, selectReminder)
            Return dataTable
        End Function

        ''' <summary>
        ''' The arguments are passed in the order of the placeholders, ReminderType then Active,
        ''' because parameters are bound by position, not by name.
        ''' </summary>
        Public Overloads Overridable Function getReminderRows(ByVal ReminderType As String, ByVal Active As Boolean) As ProgramDS.ReminderDataTable
            Dim dataTable As New ProgramDS.ReminderDataTable
            FillTable(Me.Connection, dataTable, True, selectReminder & " WHERE ReminderType = ? AND Active = ?", ReminderType, Active)
            Return dataTable
        End Function

        ''' <summary>
        ''' ReminderID is not in the column list, so it is not set here. The sixteen values must
        ''' follow the column list exactly; here the order is onDay, onMonth, onYear. Returns the
        ''' count of affected rows.
        ''' </summary>
        Public Overloads Overridable Function Insert(ByVal ReminderType As String, ByVal Participant As String, ByVal laFecha As String, ByVal Hora As String, ByVal Tries As Integer, ByVal TryInterval As Integer, ByVal OnCell As Boolean, ByVal VoiceSMS As Boolean, ByVal CellNumber As String, ByVal Active As Boolean, ByVal Reminder As String, ByVal dateCreated As String, ByVal TimeCreated As String, ByVal onDay As Integer, ByVal onMonth As Integer, ByVal onYear As Integer) As Integer
            Return ExecuteNonQuery(Me.Connection, "INSERT INTO Reminder (ReminderType, Participant, laFecha, Hora, Tries, TryInterval, OnCell, VoiceSMS, CellNumber, Active, Reminder, dateCreated, TimeCreated, onDay, onMonth, onYear) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                ReminderType, Participant, laFecha, Hora, Tries, TryInterval, OnCell, VoiceSMS, CellNumber, Active, Reminder, dateCreated, TimeCreated, onDay, onMonth, onYear)
        End Function

        ''' <summary>
        ''' Unlike Insert, the signature and the SET clause both take onYear, onMonth, onDay, so a
        ''' positional caller passes the year first here but the day first in Insert.
        ''' Original_ReminderID goes last because it binds to the WHERE placeholder.
        ''' </summary>
        Public Overloads Overridable Function updateReminderByID(ByVal ReminderType As String, ByVal Participant As String, ByVal laFecha As String, ByVal Hora As String, ByVal Tries As Integer, ByVal TryInterval As Integer, ByVal OnCell As Boolean, ByVal VoiceSMS As Boolean, ByVal CellNumber As String, ByVal Active As Boolean, ByVal Reminder As String, ByVal dateCreated As String, ByVal TimeCreated As String, ByVal onYear As Integer, ByVal onMonth As Integer, ByVal onDay As Integer, ByVal Original_ReminderID As Integer) As Integer
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET ReminderType = ?, Participant = ?, laFecha = ?, Hora = ?, Tries = ?, TryInterval = ?, OnCell = ?, VoiceSMS = ?, CellNumber = ?, Active = ?, Reminder = ?, dateCreated = ?, TimeCreated = ?, onYear = ?, onMonth = ?, onDay = ? WHERE ReminderID = ?", _
                ReminderType, Participant, laFecha, Hora, Tries, TryInterval, OnCell, VoiceSMS, CellNumber, Active, Reminder, dateCreated, TimeCreated, onYear, onMonth, onDay, Original_ReminderID)
        End Function

        ''' <summary>
        ''' Returns 0 when no row has that ID, since nothing is updated.
        ''' </summary>
        Public Overloads Overridable Function changeDate(ByVal laFecha As String, ByVal Original_ReminderID As Integer) As Integer
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET laFecha = ? WHERE ReminderID = ?", laFecha, Original_ReminderID)
        End Function

        Public Overloads Overridable Function changeTime(ByVal Hora As String, ByVal Original_ReminderID As Integer) As Integer
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET Hora = ? WHERE ReminderID = ?", Hora, Original_ReminderID)
        End Function

        Public Overloads Overridable Function reminderUpdate(ByVal Reminder As String, ByVal Original_ReminderID As Integer) As Integer
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET Reminder = ? WHERE ReminderID = ?", Reminder, Original_ReminderID)
        End Function

        ''' <summary>
        ''' Removes the row, whereas deactivatebyID keeps it and only sets Active.
        ''' </summary>
        Public Overloads Overridable Function deletePermanently(ByVal Original_ReminderID As Integer) As Integer
            Return ExecuteNonQuery(Me.Connection, "DELETE FROM Reminder WHERE ReminderID = ?", Original_ReminderID)
        End Function

        Public Overloads Overridable Function deactivatebyID(ByVal Active As Boolean, ByVal Original_ReminderID As Integer) As Integer
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET Active = ? WHERE ReminderID = ?", Active, Original_ReminderID)
        End Function

        '''<summary>
        '''Moves the active reminders of the old date and time to the new date and time.
        '''</summary>
        Public Overloads Overridable Function rescheduleReminderDate(ByVal laFecha As String, ByVal Hora As String, ByVal Original_laFecha As String, ByVal Active As Boolean, ByVal Original_Hora As String) As Integer
            ' Matches by date, time and activity, not by ID, so every reminder sharing that slot
            ' moves together. The values follow the placeholder order: new date and time first,
            ' then the old date, Active, and the old time.
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET laFecha = ?, Hora = ? WHERE laFecha = ? AND Active = ? AND Hora = ?", laFecha, Hora, Original_laFecha, Active, Original_Hora)
        End Function

        '''<summary>
        '''The Date parameters are matched as the program writes them: short date, short time.
        '''</summary>
        Public Overloads Overridable Function updateReminder(ByVal Tries As Integer, ByVal TryInterval As Integer, ByVal Active As Boolean, ByVal Original_laFecha As Date, ByVal Original_Active As Boolean, ByVal Original_Hora As Date) As Integer
            ' ToShortDateString and ToShortTimeString format with the current culture. A row
            ' matches only if its stored text was written in that same format, for example
            ' "3/5/2024" against "3/5/2024".
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET Tries = ?, TryInterval = ?, Active = ? WHERE laFecha = ? AND Active = ? AND Hora = ?", _
                Tries, TryInterval, Active, Original_laFecha.ToShortDateString, Original_Active, Original_Hora.ToShortTimeString)
        End Function

        Public Overloads Overridable Function deActivateReminder(ByVal Active As Boolean, ByVal Original_laFecha As String, ByVal Original_Active As Boolean, ByVal Original_Hora As String) As Integer
            ' Original_Active also filters. For example, Active False with Original_Active True
            ' turns off only the slot's active rows, and the return value tells how many there
            ' were.
            Return ExecuteNonQuery(Me.Connection, "UPDATE Reminder SET Active = ? WHERE laFecha = ? AND Active = ? AND Hora = ?", Active, Original_laFecha, Original_Active, Original_Hora)
        End Function

        Public Overloads Overridable Function anounceReminder(ByVal Active As Boolean, ByVal laFecha As String, ByVal Hora As String) As Object
            ' ExecuteScalar takes the first column of the first row, and the query has no ORDER
            ' BY. If two active reminders share a slot, one of them is returned and the other is
            ' not seen.
            Return ExecuteScalar(Me.Connection, "SELECT Reminder" & whereDue, Active, laFecha, Hora)
        End Function

        '''<summary>
        '''True or False (the column is BOOLEAN), as Boolean.Parse reads it.
        '''</summary>
        Public Overloads Overridable Function anounceOnCell(ByVal Active As Boolean, ByVal laFecha As String, ByVal Hora As String) As Object
            ' Gives Nothing when no active reminder matches the slot, the same as the other
            ' anounce methods.
            Return ExecuteScalar(Me.Connection, "SELECT OnCell" & whereDue, Active, laFecha, Hora)
        End Function

        Public Overloads Overridable Function anounceCellNumber(ByVal Active As Boolean, ByVal laFecha As String, ByVal Hora As String) As Object
            Return ExecuteScalar(Me.Connection, "SELECT CellNumber" & whereDue, Active, laFecha, Hora)
        End Function

        ''' <summary>
        ''' Each anounce method runs its own query on the same slot. The ID returned here is what
        ''' the retrieve methods and the by-ID updates take to reach one specific row.
        ''' </summary>
        Public Overloads Overridable Function anounceReminderID(ByVal Active As Boolean, ByVal laFecha As String, ByVal Hora As String) As Object
            Return ExecuteScalar(Me.Connection, "SELECT ReminderID" & whereDue, Active, laFecha, Hora)
        End Function

        Public Overloads Overridable Function anounceParticipant(ByVal Active As Boolean, ByVal laFecha As String, ByVal Hora As String) As Object
            Return ExecuteScalar(Me.Connection, "SELECT Participant" & whereDue, Active, laFecha, Hora)
        End Function

        Public Overloads Overridable Function anounceTries(ByVal Active As Boolean, ByVal laFecha As String, ByVal Hora As String) As Object
            Return ExecuteScalar(Me.Connection, "SELECT Tries" & whereDue, Active, laFecha, Hora)
        End Function

        Public Overloads Overridable Function anounceInterval(ByVal Active As Boolean, ByVal laFecha As String, ByVal Hora As String) As Object
            Return ExecuteScalar(Me.Connection, "SELECT TryInterval" & whereDue, Active, laFecha, Hora)
        End Function

        '''<summary>
        '''The ID of a reminder of that activity at that date and time; Nothing when the slot is free.
        '''</summary>
        Public Overloads Overridable Function validateReminderTime(ByVal laFecha As String, ByVal Hora As String, ByVal Active As Boolean) As Object
            ' Here the placeholders run laFecha, Hora, Active, unlike whereDue, and the arguments
            ' follow this query's own order.
            Return ExecuteScalar(Me.Connection, "SELECT ReminderID FROM Reminder WHERE laFecha = ? AND Hora = ? AND Active = ?", laFecha, Hora, Active)
        End Function

        Public Overloads Overridable Function countReminders(ByVal Active As Boolean) As Global.System.Nullable(Of Integer)
            ' COUNT(*) always yields one row, so no active reminders gives 0 rather than an empty
            ' Nullable. The Nothing branch covers the case where ExecuteScalar returns Nothing.
            Dim returnValue As Object = ExecuteScalar(Me.Connection, "SELECT COUNT(*) FROM Reminder WHERE Active = ?", Active)
            If (returnValue Is Nothing) Then
                Return New Global.System.Nullable(Of Integer)
            Else
                ' CType on an Object goes through Visual Basic's runtime conversion of the boxed
                ' count.
                Return New Global.System.Nullable(Of Integer)(CType(returnValue, Integer))
            End If
        End Function

        ''' <summary>
        ''' Gives Nothing when no row has the ID or its Reminder column is NULL. The two methods
        ''' below behave the same way.
        ''' </summary>
        Public Overloads Overridable Function retrieveReminder(ByVal Original_ReminderID As Integer) As Object
            Return ExecuteScalar(Me.Connection, "SELECT Reminder FROM Reminder WHERE ReminderID = ?", Original_ReminderID)
        End Function

        Public Overloads Overridable Function retrieveParticipant(ByVal Original_ReminderID As Integer) As Object
            Return ExecuteScalar(Me.Connection, "SELECT Participant FROM Reminder WHERE ReminderID = ?", Original_ReminderID)
        End Function

        Public Overloads Overridable Function retrieveCellNumber(ByVal Original_ReminderID As Integer) As Object
            Return ExecuteScalar(Me.Connection, "SELECT CellNumber FROM Reminder WHERE ReminderID = ?", Original_ReminderID)
        End Function
    End Class

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of the ReminderType table
    '''(the English reminder types).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True)> _
    Partial Public Class ReminderTypeTableAdapter
        Inherits TableAdapterBase

        Public Overloads Overridable Function Fill(ByVal dataTable As ProgramDS.ReminderTypeDataTable) As Integer
            ' Honors ClearBeforeFill like the Reminder Fill.
            Return FillTable(Me.Connection, dataTable, Me.ClearBeforeFill, "SELECT ReminderTypeID, ReminderType FROM ReminderType")
        End Function

        Public Overloads Overridable Function Insert(ByVal ReminderType As String) As Integer
            Return ExecuteNonQuery(Me.Connection, "INSERT INTO ReminderType (ReminderType) VALUES (?)", ReminderType)
        End Function

        Public Overloads Overridable Function deleteReminderType(ByVal Original_ReminderType As String) As Integer
            ' Matches by text, so every row with that exact type text is deleted, duplicates
            ' included. Returns how many were removed.
            Return ExecuteNonQuery(Me.Connection, "DELETE FROM ReminderType WHERE ReminderType = ?", Original_ReminderType)
        End Function
    End Class

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data of the TipoDeMensaje table
    '''(the Spanish reminder types).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True)> _
    Partial Public Class TipoDeMensajeTableAdapter
        Inherits TableAdapterBase

        Public Overloads Overridable Function Fill(ByVal dataTable As ProgramDS.TipoDeMensajeDataTable) As Integer
            ' Honors ClearBeforeFill like the Reminder Fill.
            Return FillTable(Me.Connection, dataTable, Me.ClearBeforeFill, "SELECT TipoDeMensajeID, TipoDeMensaje FROM TipoDeMensaje")
        End Function

        Public Overloads Overridable Function Insert(ByVal TipoDeMensaje As String) As Integer
            Return ExecuteNonQuery(Me.Connection, "INSERT INTO TipoDeMensaje (TipoDeMensaje) VALUES (?)", TipoDeMensaje)
        End Function

        Public Overloads Overridable Function deleteTipoDeMensaje(ByVal Original_TipoDeMensaje As String) As Integer
            ' Deletes every row whose text equals the argument; returns 0 when none does.
            Return ExecuteNonQuery(Me.Connection, "DELETE FROM TipoDeMensaje WHERE TipoDeMensaje = ?", Original_TipoDeMensaje)
        End Function
    End Class

    '''<summary>
    '''The connection and ClearBeforeFill that the three table adapters share: the connection is the
    '''Jet stand-in, made when first asked for (callers set its ConnectionString).
    '''</summary>
    Public MustInherit Class TableAdapterBase
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' One connection per adapter instance, kept once made. Two adapters do not share it.
        ''' </summary>
        Private _connection As Global.DirectReminder.Jet.JetConnection

        Private _clearBeforeFill As Boolean

        Public Sub New()
            MyBase.New()
            ' Fill therefore replaces a table's rows by default, unless a caller turns this off.
            Me.ClearBeforeFill = True
        End Sub

        ''' <summary>
        ''' Friend, so only this assembly and the test assembly reach it. Every later get returns
        ''' the same object, so a ConnectionString set once stays for all of the adapter's commands.
        ''' </summary>
        Friend ReadOnly Property Connection() As Global.DirectReminder.Jet.JetConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.DirectReminder.Jet.JetConnection
                End If
                Return Me._connection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Runs the table adapters' commands: built with Connection.CreateCommand(), values as positional
    '''parameters (Nothing as NULL), the connection opened only for the call as a generated adapter does.
    '''</summary>
    Friend Module TableAdapterCommands

        ''' <summary>
        ''' The parameters have no names and bind by position to the ? marks in order. The count of
        ''' values must equal the count of placeholders, or the command has too few or too many
        ''' values.
        ''' </summary>
        Private Function NewCommand(ByVal connection As DbConnection, ByVal sql As String, ByVal values() As Object) As DbCommand
            Dim command As DbCommand = connection.CreateCommand()
            command.CommandText = sql
            command.CommandType = Global.System.Data.CommandType.Text
            For Each value As Object In values
                Dim parameter As DbParameter = command.CreateParameter()
                ' Only Nothing becomes DBNull. False, 0 or "" are kept as values, so Insert with
                ' CellNumber Nothing stores NULL, but with "" it stores an empty text.
                parameter.Value = If(value, Global.System.DBNull.Value)
                command.Parameters.Add(parameter)
            Next
            Return command
        End Function

        ''' <summary>
        ''' The table is cleared before the command is built, so a failing command still leaves it
        ''' empty when clearing was asked for.
        ''' </summary>
        Friend Function FillTable(ByVal connection As DbConnection, ByVal dataTable As Global.System.Data.DataTable, ByVal clearBeforeFill As Boolean, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            If (clearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Using command As DbCommand = NewCommand(connection, sql, values)
                ' The cast needs CreateCommand to have returned a SqliteCommand.
                ' DbDataAdapter.Fill opens a closed connection itself and closes it again
                ' afterwards.
                Using adapter As New SqliteDataAdapter(CType(command, SqliteCommand))
                    Return adapter.Fill(dataTable)
                End Using
            End Using
        End Function

        Friend Function ExecuteNonQuery(ByVal connection As DbConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using command As DbCommand = NewCommand(connection, sql, values)
                ' The state is saved first so that the Finally below closes only a connection this
                ' call opened. A connection the caller opened stays open.
                Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
                ' Open is tested as a flag with And, not by equality with a single state.
                If ((command.Connection.State And Global.System.Data.ConnectionState.Open) <> Global.System.Data.ConnectionState.Open) Then
                    command.Connection.Open()
                End If
                Try
                    Return command.ExecuteNonQuery()
                Finally
                    ' Runs even when the command throws, so a failing statement does not leave the
                    ' connection open. The exception still reaches the caller.
                    If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                        command.Connection.Close()
                    End If
                End Try
            End Using
        End Function

        '''<summary>
        '''The first column of the first row; Nothing when there is no row or it is NULL.
        '''</summary>
        Friend Function ExecuteScalar(ByVal connection As DbConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Dim returnValue As Object
            Using command As DbCommand = NewCommand(connection, sql, values)
                ' Same open-only-if-needed handling as ExecuteNonQuery.
                Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
                If ((command.Connection.State And Global.System.Data.ConnectionState.Open) <> Global.System.Data.ConnectionState.Open) Then
                    command.Connection.Open()
                End If
                Try
                    returnValue = command.ExecuteScalar()
                Finally
                    If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                        command.Connection.Close()
                    End If
                End Try
            End Using
            ' DBNull is turned into Nothing here, so every scalar caller only has to test Is
            ' Nothing, both for no row and for a NULL column.
            If ((returnValue Is Nothing) OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return Nothing
            Else
                Return returnValue
            End If
        End Function
    End Module

End Namespace
