' A stand-in for the OLE DB classes and the Access database engine, which Mono does not have:
' it opens the DATA SOURCE file of the connection string as an SQLite database through Mono.Data.Sqlite.
' It reads no database password.
Namespace OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Public Sub Open()
            Dim Keys As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = CStr(Keys("DATA SOURCE")), .FailIfMissing = True}.ToString())
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String

        Friend Function Sqlite() As SqliteCommand
            Return New SqliteCommand(CommandText, Connection.Sqlite)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using Cmd As SqliteCommand = Sqlite()
                Return Cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal Table As DataTable) As Integer
            Using Cmd As SqliteCommand = SelectCommand.Sqlite(), Adapter As New SqliteDataAdapter(Cmd)
                Return Adapter.Fill(Table)
            End Using
        End Function
    End Class

End Namespace
