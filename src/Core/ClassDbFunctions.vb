Option Explicit On

Imports System.Configuration
Imports MySqlConnector

Namespace Cylaza.Mediware.CAS.Core

    ' Runs SQL on the database of web.config's connection string "Insurance".
    Public Class ClassDbFunctions

        Private Shared ReadOnly Property ConnectionString As String
            Get
                Return ConfigurationManager.ConnectionStrings("Insurance").ConnectionString
            End Get
        End Property

        Friend Shared Function GetTable(ByVal sql As String, ByVal ParamArray parameters() As MySqlParameter) As DataTable
            Dim table As New DataTable()
            Using adapter As New MySqlDataAdapter(sql, ConnectionString)
                adapter.SelectCommand.Parameters.AddRange(parameters)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ' Returns the number of rows the statement changed.
        Friend Shared Function Execute(ByVal sql As String, ByVal ParamArray parameters() As MySqlParameter) As Integer
            Using connection As New MySqlConnection(ConnectionString), command As New MySqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                connection.Open()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ' The first column of the first row; on a database error errorText gets its message.
        Public Function SingleValue(ByVal sql As String, ByRef errorText As String) As Object
            Try
                Dim table As DataTable = GetTable(sql)
                If table.Rows.Count > 0 Then Return table.Rows(0)(0)
            Catch ex As MySqlException
                errorText = ex.Message
            End Try
            Return Nothing
        End Function

        ' The format string for amounts with the hospital's decimals: 2 gives "0.00".
        Public Function FormatDecimal(ByRef errorText As String) As String
            Dim decimals As Integer = CInt(SingleValue("Select Nvl(Hon_Decimal,2) From Hospital", errorText))
            Return "0" & If(decimals > 0, "." & New String("0"c, decimals), "")
        End Function

    End Class

End Namespace
