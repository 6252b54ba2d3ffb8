' Keeps one SqlConnection with a fixed connection string and an unset SqlCommand, and
' hasConnection tests that connection.
Imports System.Data.SqlClient
Public Class cSQLControl
    Public SQLCon As New SqlConnection With {.ConnectionString = "Server=DBHOST\SQLExpress;Database=rescuedb;user=appuser;Password=<PASSWORD>"}
    Public SQLCmd As SqlCommand
    Function hasConnection() As Boolean
        Try
            ' Opening and closing at once checks reachability only; any exception shows a message
            ' box and returns False.
            SQLCon.Open()
            SQLCon.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

End Class
