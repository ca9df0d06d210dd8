Imports Npgsql

Namespace Passwordstate

    ''' <summary>
    ''' Runs the data classes' SQL against the database named by the "Database" connection string.
    ''' Values go in as the parameters @p0, @p1, ... in the order they are given.
    ''' </summary>
    Friend Class Database

        Friend Shared Function Query(ByVal Sql As String, ByVal ParamArray Values As Object()) As DataTable
            Dim dt As New DataTable
            Using Command As NpgsqlCommand = CreateCommand(Sql, Values), Connection As NpgsqlConnection = Command.Connection
                Using Reader As NpgsqlDataReader = Command.ExecuteReader()
                    dt.Load(Reader)
                End Using
            End Using
            Return dt
        End Function

        Friend Shared Sub Execute(ByVal Sql As String, ByVal ParamArray Values As Object())
            Using Command As NpgsqlCommand = CreateCommand(Sql, Values), Connection As NpgsqlConnection = Command.Connection
                Command.ExecuteNonQuery()
            End Using
        End Sub

        Private Shared Function CreateCommand(ByVal Sql As String, ByVal Values As Object()) As NpgsqlCommand
            Dim Command As New NpgsqlCommand(Sql, New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString))
            For i As Integer = 0 To Values.Length - 1
                Command.Parameters.AddWithValue("p" & i, Values(i))
            Next
            Command.Connection.Open()
            Return Command
        End Function

    End Class

End Namespace
