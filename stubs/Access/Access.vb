' Stand-in for Microsoft.Office.Interop.Access, the interop assembly of Microsoft Access (a host
' program). The program's data file is SQLite here, so CompactRepair compacts it with SQLite's
' VACUUM INTO through Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace Microsoft.Office.Interop.Access

    ''' <summary>
    ''' The Access application.
    ''' </summary>
    Public Class Application
        Public ReadOnly Property DoCmd As DoCmd = New DoCmd()

        ''' <summary>
        ''' Writes a compacted copy of the SQLite file SourceFile to DestinationFile, which must not
        ''' exist yet. Backslashes in the paths are turned into slashes. The log file is not used.
        ''' </summary>
        Public Function CompactRepair(ByVal SourceFile As String, ByVal DestinationFile As String, Optional ByVal LogFile As Boolean = False) As Boolean
            Using con As New SqliteConnection("Data Source=" & SourceFile.Replace("\", "/"))
                con.Open()
                Using cmd As SqliteCommand = con.CreateCommand()
                    cmd.CommandText = "VACUUM INTO @destination"
                    cmd.Parameters.AddWithValue("@destination", DestinationFile.Replace("\", "/"))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Access's macro actions.
    ''' </summary>
    Public Class DoCmd
        ''' <summary>
        ''' Turns Access's confirmation messages on or off; the stand-in shows none.
        ''' </summary>
        Public Sub SetWarnings(ByVal WarningsOn As Object)
        End Sub
    End Class

End Namespace
