' Wraps an SMO Server connection so that callers can attach, detach, drop and query databases on
' an instance, and so that shared members can control SQL services through WMI. ConnectToServer
' must succeed first, because most instance members call EnsureConnected and throw
' ServerNotConnectedException without an open connection. The query helpers also check
' IsDatabaseAttached and throw DatabaseNotAttachedException. Version lookups read a
' DatabaseVersion table through ExecuteWithResults, which returns Nothing on any failure. Option
' Compare Text makes the string comparisons here case-insensitive, including database name
' matching.
Option Compare Text

Imports System.ComponentModel
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common

Public Class SQLManager
    Inherits Component

#Region " Initialization & Services "

    ''' <summary>
    ''' Set only by ConnectToServer and replaced on every reconnect; stays Nothing until the first
    ''' call.
    ''' </summary>
    Private _Server As Server
    ''' <summary>
    ''' Shared by all instances and created lazily by ServiceManager.
    ''' </summary>
    Private Shared _WMIMgr As Microsoft.SqlServer.Management.Smo.Wmi.ManagedComputer

#End Region

#Region " Properties & Variants "

    <Browsable(False)> _
    Public ReadOnly Property Server() As Server
        Get
            Return _Server
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property InstanceName() As String
        Get
            Return _Server.Name
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property IsServerConnected() As Boolean
        Get
            ' Returns False when no connection has ever been made, so EnsureConnected can rely on
            ' this check alone.
            If _Server Is Nothing Then Return False
            Return _Server.ConnectionContext.IsOpen
        End Get
    End Property
#End Region

#Region " Connection Handling "

    ' Overload used for null values
    Public Sub ConnectToServer(ByVal ServerName As String)
        Call ConnectToServer(ServerName, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' SQL authentication is used only when both UserName and Password are non-null. Otherwise
    ''' integrated Windows login is used, which the one-argument overload relies on. Any open
    ''' connection is closed first. The new Server is assigned before Connect, so if Connect throws,
    ''' _Server already holds the unopened connection.
    ''' </summary>
    Public Sub ConnectToServer(ByVal ServerName As String, ByVal UserName As String, ByVal Password As String)
        If _Server IsNot Nothing AndAlso _Server.ConnectionContext.IsOpen Then _
                _Server.ConnectionContext.Disconnect()
        Dim Connection As New ServerConnection(ServerName)
        With Connection
            If UserName IsNot Nothing AndAlso Password IsNot Nothing Then
                .LoginSecure = False
                .Login = UserName
                .Password = Password
            Else : .LoginSecure = True
            End If
            _Server = New Server(Connection)
            _Server.ConnectionContext.Connect()
        End With
    End Sub

    Public Sub DisconnectFromServer()
        If _Server IsNot Nothing AndAlso _Server.ConnectionContext.IsOpen Then _
                _Server.ConnectionContext.Disconnect()
    End Sub

    Private Sub EnsureConnected()
        If IsServerConnected Then Exit Sub
        Throw New Exceptions.ServerNotConnectedException()
    End Sub

#End Region

#Region " SQL Administration "

    ' Overload used when DB name is unknown
    Public Sub AttachDatabase(ByVal DataFilePath As String)
        EnsureConnected()
        ' Reads the logical name stored in the detached .mdf rather than deriving it from the file
        ' name.
        Dim DatabaseName As String = ExtractDatabaseNameFromFile(DataFilePath)
        Call AttachDatabase(DatabaseName, DataFilePath)
    End Sub

    Public Sub AttachDatabase(ByVal DatabaseName As String, ByVal DataFilePath As String)
        EnsureConnected()
        ' Overload used when no log file is given, will assume it is located in the same directory as mdf and ends with _log.ldf
        Call AttachDatabase(DatabaseName, DataFilePath, Replace(DataFilePath, ".mdf", "_log.ldf", 1, -1, CompareMethod.Text))
    End Sub

    Public Sub AttachDatabase(ByVal DatabaseName As String, ByVal DataFilePath As String, ByVal LogFilePath As String)
        ' Standardize inputs
        CleanString(DataFilePath) : CleanString(LogFilePath)
        If DataFilePath Is Nothing Then Throw New InvalidArgumentException("You must specify a value for DataFileName")
        EnsureConnected()
        Dim filelist As New Specialized.StringCollection
        filelist.Add(DataFilePath)
        If LogFilePath IsNot Nothing Then filelist.Add(LogFilePath)
        _Server.AttachDatabase(DatabaseName, filelist)
    End Sub

    Public Sub DeleteDatabase(ByVal DatabaseName As String)
        EnsureConnected()
        _Server.Databases(DatabaseName).Drop()
        ' Refresh reloads the server's cached collections so that the dropped database no longer
        ' appears in later enumerations.
        _Server.Refresh()
    End Sub

    Public Sub DetachDatabase(ByVal DatabaseName As String)
        EnsureConnected()
        Dim SQL As String
        With _Server
            ' Single-user mode with immediate rollback ends other sessions so that the detach is
            ' not blocked. Doubling "]" keeps the name valid inside brackets, so a]b becomes
            ' [a]]b].
            SQL = String.Format("ALTER DATABASE [{0}] SET SINGLE_USER with ROLLBACK IMMEDIATE", Replace(DatabaseName, "]", "]]"))
            .Databases("Master").ExecuteNonQuery(SQL)
            .DetachDatabase(DatabaseName, True)
        End With
    End Sub

#Region " Execution & Parsing "

    Public Sub ExecuteNonQuery(ByVal DatabaseName As String, ByVal Statements As String)
        EnsureConnected()
        If Not IsDatabaseAttached(DatabaseName) Then Throw New Exceptions.DatabaseNotAttachedException()
        _Server.Databases(DatabaseName).ExecuteNonQuery(Statements, ExecutionTypes.Default)
    End Sub

    Public Function ParseSQLScript(ByVal DatabaseName As String, ByVal Statements As String) As Boolean
        EnsureConnected()
        If Not IsDatabaseAttached(DatabaseName) Then Throw New Exceptions.DatabaseNotAttachedException()
        Try
            ' ParseOnly checks the syntax without running the statements. Any exception, not only
            ' a parse error, yields False.
            _Server.Databases(DatabaseName).ExecuteNonQuery(Statements, ExecutionTypes.ParseOnly)
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Function ExecuteWithResults(ByVal DatabaseName As String, ByVal Statements As String) As Data.DataSet
        EnsureConnected()
        If Not IsDatabaseAttached(DatabaseName) Then Throw New Exceptions.DatabaseNotAttachedException()
        Try
            Return _Server.Databases(DatabaseName).ExecuteWithResults(Statements)
        Catch
            ' Any failure returns Nothing. The version helpers treat this the same as an empty
            ' result.
            Return Nothing
        End Try
    End Function

#End Region

#End Region

#Region " Database Enumerations and Determinations "

    Public Function IsDatabaseAttached(ByVal DatabaseName As String) As Boolean
        EnsureConnected()
        Dim attached As Boolean = False
        For Each db As Database In _Server.Databases
            ' Comparison is case-insensitive under Option Compare Text, so "sales" matches
            ' "Sales".
            attached = (db.Name = DatabaseName)
            If attached Then Exit For
        Next
        Return attached
    End Function

    Public Function GetDatabaseWeight(ByVal DatabaseName As String) As Integer
        ' Gets the highest Weight in DatabaseVersion. Returns 0 when the query failed or returned
        ' no rows.
        Dim ds As Data.DataSet = ExecuteWithResults(DatabaseName, "SELECT TOP 1 [Weight] FROM DatabaseVersion ORDER BY [Weight] DESC;")
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return 0
        Return Integer.Parse(ds.Tables(0).Rows(0)("Weight").ToString())
    End Function

    Public Function GetDatabaseVersion(ByVal DatabaseName As String) As String
        ' Gets the Display text of the highest-weight row. Returns "Unknown Version" when it
        ' cannot be read.
        Dim ds As Data.DataSet = ExecuteWithResults(DatabaseName, "SELECT TOP 1 [Display] FROM DatabaseVersion ORDER BY [Weight] DESC;")
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return "Unknown Version"
        Return ds.Tables(0).Rows(0)("Display").ToString()
    End Function

    Public Function EnumerateDatabaseVersions() As String()
        EnsureConnected()
        Dim outstr As String
        Dim result As New List(Of String)
        For Each db As Database In _Server.Databases
            ' The version is queried for every database, including system ones, before system
            ' databases are filtered out. Each entry looks like "Shop (1.2)".
            outstr = String.Format("{0} ({1})", db.Name, GetDatabaseVersion(db.Name))
            If db.IsSystemObject = False Then result.Add(outstr)
        Next
        Return result.ToArray()
    End Function

    Public Function EnumerateDatabaseNames() As String()
        ' Overload.  Default return does NOT include system databases
        Return EnumerateDatabaseNames(False)
    End Function

    Public Function EnumerateDatabaseNames(ByVal IncludeSystemObjects As Boolean) As String()
        EnsureConnected()
        Dim result As New List(Of String)
        For Each db As Database In _Server.Databases
            If IncludeSystemObjects OrElse Not db.IsSystemObject Then result.Add(db.Name)
        Next
        Return result.ToArray()
    End Function

    Public Function ExtractDatabaseNameFromFile(ByVal DataFilePath As String) As String
        EnsureConnected()
        Dim DDI As DataTable = _Server.DetachedDatabaseInfo(DataFilePath)
        ' DetachedDatabaseInfo returns Property/Value rows. If no "Database name" row exists,
        ' indexing (0) throws.
        Dim DBNameRow As DataRow = DDI.Select("Property = 'Database name'")(0)
        Return DBNameRow("Value").ToString()
    End Function

#End Region

#Region " Service & Memory Management "

    <Browsable(False)> _
    Public Shared ReadOnly Property ServiceManager() As Microsoft.SqlServer.Management.Smo.Wmi.ManagedComputer
        Get
            ' Created on first access and then reused by all shared service members.
            If _WMIMgr Is Nothing Then _WMIMgr = New Wmi.ManagedComputer()
            Return _WMIMgr
        End Get
    End Property

    Public Overloads Shared Function CleanString(ByRef Value As String) As String
        Return CleanString(Value, Nothing)
    End Function

    ''' <summary>
    ''' Trims the value and writes it back to the caller's variable, and also returns it. For
    ''' example, "  x " becomes "x", while Nothing, "" or "   " becomes ValForNothingOrEmpty.
    ''' </summary>
    Public Overloads Shared Function CleanString(ByRef Value As String, ByVal ValForNothingOrEmpty As String) As String
        If Value Is Nothing Then
            Value = ValForNothingOrEmpty
        Else
            Value = Value.Trim()
            If Value.Length = 0 Then _
                    Value = ValForNothingOrEmpty
        End If
        Return Value
    End Function

#End Region

#Region " Service Management - Shared Members "

    Public Shared Function EnumerateServiceInstances() As Dictionary(Of String, String)
        ' Refresh runs first so that the reported states are current.
        ServiceManager.Refresh()
        Dim Results As New Dictionary(Of String, String)
        For Each FoundService As Wmi.Service In ServiceManager.Services
            ' Maps each service name to the name of its state, such as "Running". A duplicate
            ' service name would make Add throw.
            Results.Add(FoundService.Name, [Enum].GetName(GetType(Wmi.ServiceState), FoundService.ServiceState))
        Next
        Return Results
    End Function

    Public Shared Sub StartServiceInstance(ByVal Name As String)
        Dim FoundService As Wmi.Service = ServiceManager.Services()(Name)
        ' An unknown name is ignored without an error.
        If FoundService Is Nothing Then Exit Sub
        ' A paused service is resumed and a stopped one is started. Services in any other state
        ' are left alone.
        If FoundService.ServiceState = Wmi.ServiceState.Paused Then
            FoundService.Resume()
        ElseIf FoundService.ServiceState = Wmi.ServiceState.Stopped Then
            FoundService.Start()
        End If
    End Sub

    Public Shared Sub StopServiceInstance(ByVal Name As String)
        Dim FoundService As Wmi.Service = ServiceManager.Services()(Name)
        If FoundService Is Nothing Then Exit Sub
        ' The service is stopped only if it accepts stop requests and is running or paused. In
        ' every other case nothing happens.
        If Not FoundService.AcceptsStop Then Exit Sub
        If FoundService.ServiceState = Wmi.ServiceState.Running Or FoundService.ServiceState = Wmi.ServiceState.Paused Then _
                FoundService.Stop()
    End Sub

#End Region

End Class
