' Stand-in for the Melralin.Solutions framework's globals and database helper: the shared
' connection, the open patient, the null-safe conversions and the SqlClient calls.
Namespace Melralin.Solutions.globals
    Public Module swglobals
        Public gDBConnection1 As SqlConnection
        Public gnCurrentPatientId As Integer

        Public Function sNullToEmpty(ByVal value As Object) As String
            If IsNothing(value) OrElse IsDBNull(value) Then Return ""
            Return CStr(value)
        End Function

        Public Function intNullToEmpty(ByVal value As Object) As Integer
            If IsNothing(value) OrElse IsDBNull(value) Then Return 0
            Return CInt(value)
        End Function

        Public Function dtNullToEmpty(ByVal value As Object) As Date
            If IsNothing(value) OrElse IsDBNull(value) Then Return Nothing
            Return CDate(value)
        End Function

        Public Function decNullToZero(ByVal value As Object) As Decimal
            If IsNothing(value) OrElse IsDBNull(value) Then Return 0
            Return CDec(value)
        End Function

        Public Function FixQuotesForSql(ByVal text As String) As String
            Return Replace(text, "'", "''")
        End Function
    End Module
End Namespace

Namespace Melralin.Solutions.swdbhelper
    Public Class dbHelper
        Public Shared Function ExecuteReader(ByVal connection As SqlConnection, ByVal commandType As CommandType, ByVal commandText As String) As SqlDataReader
            Using command As New SqlCommand(commandText, connection)
                command.CommandType = commandType
                Return command.ExecuteReader()
            End Using
        End Function

        Public Shared Function ExecuteNonQuery(ByVal connection As SqlConnection, ByVal commandType As CommandType, ByVal commandText As String) As Integer
            Using command As New SqlCommand(commandText, connection)
                command.CommandType = commandType
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Class
End Namespace
