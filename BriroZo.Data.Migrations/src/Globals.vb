' Reads a database's current schema version from its DatabaseVersion table and decides whether it
' needs upgrading. It also holds the shared GetScript delegate that MigrationInfo calls to load
' each script body, so the delegate must be assigned before any migration is built. NeedsUpdate
' with a connection string treats a missing version (blank connection string, or no row) as
' needing an update.
Imports System.Data.SqlClient

Public Module Globals
    Public GetScript As GetScriptDelegate

    Public Function GetVersion(ByVal Connection As String) As Version
        ' Only the newest row by VersionDate counts, and its Display text must parse as a Version
        ' such as "1.2.3", or the Version constructor throws.
        Static Query As String = "SELECT TOP 1 [Display] FROM DatabaseVersion ORDER BY [VersionDate] DESC"

        Dim ReturnValue As Version = Nothing
        If Connection IsNot Nothing AndAlso Connection.Trim().Length > 0 Then
            Dim Command As SqlCommand
            Dim TheConnection As New SqlConnection(Connection)
            Command = New SqlCommand(Query, TheConnection)
            Try
                TheConnection.Open()
                Dim Result As Object = Command.ExecuteScalar()
                If Result IsNot Nothing AndAlso Result IsNot DBNull.Value Then
                    ReturnValue = New Version(Result.ToString())
                End If
            Finally
                If TheConnection.State = ConnectionState.Open Then
                    TheConnection.Close()
                End If
                TheConnection.Dispose()
                TheConnection = Nothing
            End Try
        End If

        Return ReturnValue
    End Function

    Public Function NeedsUpdate(ByVal S As Version, ByVal T As Version) As Boolean
        Dim SourceVersion As New Version(S.Major, S.Minor, Math.Max(0, S.Build))
        Dim TargetVersion As New Version(T.Major, T.Minor, Math.Max(0, T.Build))
        Return SourceVersion < TargetVersion
    End Function

    Public Function NeedsUpdate(ByVal Connection As String, ByVal Target As Version) As Boolean
        Dim S As Version = GetVersion(Connection)
        ' Nothing means no version is recorded yet, so the update is assumed to be needed.
        Return S Is Nothing OrElse NeedsUpdate(S, Target)
    End Function

    Public Delegate Function GetScriptDelegate(ByVal Name As String) As String
End Module
