Public Class GenFunction
    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function
End Class

Public Class DataHelper
    Private Shared Function NewCommand(ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
        Dim command As New NpgsqlCommand(sql, New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Pharmacy").ConnectionString))
        For i As Integer = 0 To values.Length - 1
            ' Index i becomes parameter p{i}, so SQL must refer to values by position; for
            ' example, the second value is @p1. Nothing is sent as DBNull, so SQL sees NULL.
            command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
        Next
        Return command
    End Function

    Public Shared Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable()
        Using command As NpgsqlCommand = NewCommand(sql, values), adapter As New NpgsqlDataAdapter(command)
            ' Fill opens the closed connection itself and closes it again afterwards.
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Public Shared Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using command As NpgsqlCommand = NewCommand(sql, values), connection As NpgsqlConnection = command.Connection
            connection.Open()
            ' The affected-row count lets callers tell whether anything matched.
            Return command.ExecuteNonQuery()
        End Using
    End Function
End Class
