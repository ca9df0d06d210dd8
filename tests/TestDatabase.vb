Imports Npgsql

''' <summary>The tests' database, named by TEST_DATABASE, loaded anew with data.sql.</summary>
Public Class TestDatabase

    ''' <summary>
    ''' Runs the data.sql file found beside the test binaries as a single command, so each call
    ''' reloads the data that script holds.
    ''' </summary>
    Public Shared Sub Reset()
        Execute(IO.File.ReadAllText(IO.Path.Combine(AppContext.BaseDirectory, "data.sql")))
    End Sub

    Public Shared Sub Execute(Sql As String)
        ' Each call opens its own connection from TEST_DATABASE and closes it at End Using, so
        ' calls share no state.
        Using Connection As New NpgsqlConnection(Environment.GetEnvironmentVariable("TEST_DATABASE")), Command As New NpgsqlCommand(Sql, Connection)
            Connection.Open()
            Command.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Function ResetTasks() As List(Of String)
        Dim Rows As New List(Of String)
        ' concat_ws joins the nine columns with '|' and skips NULLs, so a NULL column drops its
        ' field instead of leaving an empty one; rows come ordered by HostID.
        Using Connection As New NpgsqlConnection(Environment.GetEnvironmentVariable("TEST_DATABASE")),
              Command As New NpgsqlCommand("SELECT concat_ws('|', DependencyType, DependencyName, HostID, HostName, PasswordListID, PasswordID, ScriptID, ScriptName, UserName) FROM ResetTasks ORDER BY HostID", Connection)
            Connection.Open()
            Using Reader As NpgsqlDataReader = Command.ExecuteReader()
                While Reader.Read()
                    Rows.Add(Reader.GetString(0))
                End While
            End Using
        End Using
        ' The list is empty when ResetTasks has no rows.
        Return Rows
    End Function

End Class
