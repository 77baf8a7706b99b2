' Reads the newest row of the DatabaseVersion table, ordered by VersionDate, to get either its
' weight or its display version, and compares that version with a target to decide whether an
' update is needed. Each query opens its own SqlConnection and closes it in Finally, while
' connection and query errors still reach the caller. NeedsUpdate shows a message box and returns
' False when the connection string is blank or the version cannot be read.
Imports System.Data.SqlClient


Namespace Utils
Public Class Database
    Private Sub New()
        MyBase.New()
    End Sub

    Public Shared Function GetWeight(ByVal Connection As String) As Integer
        Static Query As String = "SELECT TOP 1 [Weight] FROM DatabaseVersion " & _
                                 "ORDER BY [VersionDate] DESC"
        Dim Result As Integer = 0

        If Connection IsNot Nothing AndAlso Connection.Trim.Length > 0 Then
            Dim Cmd As SqlCommand
            Dim Conn As SqlConnection = New SqlConnection(Connection)

            Cmd = New SqlCommand(Query, Conn)
            Try
                Conn.Open()
                Dim O As Object = Cmd.ExecuteScalar

                ' When there are no rows, ExecuteScalar returns Nothing, which CType turns into 0,
                ' the same result as for a blank connection string.
                If O IsNot DBNull.Value Then Result = CType(O, Integer)

            Finally
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Conn.Dispose()
                Conn = Nothing

            End Try

        End If

        Return Result
    End Function

    Public Shared Function GetVersion(ByVal Connection As String) As Version
        Static Query As String = "SELECT TOP 1 [Display] FROM DatabaseVersion " & _
                                 "ORDER BY [VersionDate] DESC"
        Dim Result As Version = Nothing

        If Connection IsNot Nothing AndAlso Connection.Trim.Length > 0 Then
            Dim Cmd As SqlCommand
            Dim Conn As SqlConnection = New SqlConnection(Connection)

            Cmd = New SqlCommand(Query, Conn)
            Try
                Conn.Open()
                Dim O As Object = Cmd.ExecuteScalar

                ' The Version constructor throws on text that is not two to four dot-separated
                ' numbers.
                If O IsNot Nothing AndAlso O IsNot DBNull.Value Then Result = New Version(O.ToString)

            Finally
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Conn.Dispose()
                Conn = Nothing

            End Try

        End If

        Return Result
    End Function

    Public Shared Function NeedsUpdate(ByVal Connection As String, ByVal Target As Version) As Boolean
        If Connection Is Nothing OrElse Connection.Trim.Length = 0 Then
            MsgBox("Invalid Connection String", MsgBoxStyle.Critical, "Error")
            Return False

        Else
            Dim FullVersion As Version = GetVersion(Connection)

            If FullVersion Is Nothing Then
                MsgBox("Unknown Database Version", MsgBoxStyle.Critical, "Error")
                Return False

            Else
                Dim ShortVersion As New Version(FullVersion.Major, FullVersion.Minor, System.Math.Max(0, FullVersion.Build))

                Return (ShortVersion < Target)

            End If

        End If

    End Function

    Public Shared Function NeedsUpdate(ByVal Connection As String, _
                                       ByVal Major As Integer, ByVal Minor As Integer, ByVal Build As Integer) As Boolean
        Return NeedsUpdate(Connection, New Version(Major, Minor, Build))
    End Function


End Class
End Namespace
