Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Connections to the database named by the "CAS" connection string of web.config, and the
    ''' parameterised queries the business classes run on them.
    ''' </summary>
    Friend NotInheritable Class DataAccess

        Friend Shared Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Friend Shared Function GetTable(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = OpenConnection(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Using adapter As New NpgsqlDataAdapter(command)
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        Friend Shared Function Execute(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As Integer
            Using connection As NpgsqlConnection = OpenConnection(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>A parameter; Nothing and a date left at its default go in as NULL.</summary>
        Friend Shared Function Param(ByVal name As String, ByVal value As Object) As NpgsqlParameter
            If value Is Nothing OrElse (TypeOf value Is Date AndAlso CDate(value) = Date.MinValue) Then
                value = DBNull.Value
            End If
            Return New NpgsqlParameter(name, value)
        End Function
    End Class
End Namespace
