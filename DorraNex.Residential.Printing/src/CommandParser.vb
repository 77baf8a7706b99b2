Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' Makes a command from SQL text on a new connection, with one parameter (DBNull until set) for
''' each @name the text uses.
''' </summary>
Public Class CommandParser
    Private Sub New()
    End Sub

    Public Shared Function ParseCommand(ByVal SQL As String, ByVal ConnectionString As String) As SqlCommand
        Dim Command As New SqlCommand(SQL, New SqlConnection(ConnectionString))
        For Each M As Match In Regex.Matches(SQL, "(?<!@)@\w+")
            If Not Command.Parameters.Contains(M.Value) Then
                Command.Parameters.Add(New SqlParameter(M.Value, DBNull.Value))
            End If
        Next
        Return Command
    End Function
End Class
