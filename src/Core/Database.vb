Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ' Runs a query on the database of the connection string "CAS" in web.config.
    Friend Module Database
        ''' <summary>
        ''' Each call opens its own connection from the "CAS" string, and the parameters bind by
        ''' name to @-placeholders in sql; Fill opens and closes the connection itself.
        ''' </summary>
        Friend Function GetDataTable(ByVal sql As String, ParamArray ByVal parameters() As NpgsqlParameter) As DataTable
            Dim table As New DataTable
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                Using command As New NpgsqlCommand(sql, connection)
                    command.Parameters.AddRange(parameters)
                    Using adapter As New NpgsqlDataAdapter(command)
                        adapter.Fill(table)
                    End Using
                End Using
            End Using
            ' A query with no matching rows still returns a table, with zero rows.
            Return table
        End Function
    End Module
End Namespace
