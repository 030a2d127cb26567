' Stands in for the Jet OLE DB 4.0 engine (Provider=Microsoft.Jet.OLEDB.4.0) that opens the
' program's Access data file. Jet cannot run here: this connection takes the program's Jet
' connection string, turns the backslashes of its path into slashes and hands every call on to
' an inner SQLite connection (Mono.Data.Sqlite), which ignores the Provider keyword.
' Compiled into DirectReminder.exe.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Jet

    ''' <summary>
    ''' A Jet connection string's connection, served by SQLite.
    ''' </summary>
    Public Class JetConnection
        Inherits DbConnection

        Private ReadOnly m_inner As New SqliteConnection()
        Private m_connectionString As String = ""

        ''' <summary>
        ''' The Jet connection string as given; the inner connection gets it with slashes.
        ''' </summary>
        Public Overrides Property ConnectionString() As String
            Get
                Return m_connectionString
            End Get
            Set(ByVal value As String)
                m_connectionString = value
                m_inner.ConnectionString = If(value, "").Replace("\", "/")
            End Set
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return m_inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return m_inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return m_inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return m_inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            m_inner.Open()
        End Sub

        Public Overrides Sub Close()
            m_inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            m_inner.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return m_inner.BeginTransaction(isolationLevel)
        End Function

        ''' <summary>
        ''' The inner connection's command, so commands and data adapters run on SQLite.
        ''' </summary>
        Protected Overrides Function CreateDbCommand() As DbCommand
            Return m_inner.CreateCommand()
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
