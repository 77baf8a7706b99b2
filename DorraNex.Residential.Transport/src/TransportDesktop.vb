' Connects to SQL Server and moves data in both directions for a transport base class.
' Construction opens one shared connection. The Load methods fill the base class's library,
' inspection, system and history DataSets from backup stored procedures. The FromTransport methods
' write incoming DataRows back through matching insert and update procedures. Each write turns
' every column of the row into a parameter named "@" plus the column name, swaps in desktop-side
' IDs for the key and parent columns, and reports any failure in a message box instead of
' throwing. Insert methods read the new identity straight after the procedure runs, and callers
' can pass it on as the parent ID of child rows.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports DorraNex.Common
Imports DorraNex.Common.History.MDIPanels.InspectionHistoryBase
Imports DorraNex.Common.Transport

''' <summary>
''' Every command in this class is created from the single connection held below. A constructor must
''' therefore have opened it before any Load, Find or FromTransport method runs, and CloseMyDatabase
''' ends the use of all of them at once.
''' </summary>
Public Class TransportDesktop : Inherits TransportBase

#Region "Class Instance Data and Constructors..."

  ''' <summary>
  ''' Read-only, so code outside the class can run its own commands on the open connection but
  ''' cannot replace it. Only the connection string of the instance behind it is ever changed, and
  ''' that happens in OpenMyDatabase.
  ''' </summary>
  Public ReadOnly Property Connection() As SqlConnection
    Get
      Return _connection
    End Get
  End Property
  ''' <summary>
  ''' Created empty with the object. OpenMyDatabase gives it a connection string before the first
  ''' Open, so it never opens without one.
  ''' </summary>
  Private _connection As New SqlConnection()

#Region "Constructors..."

  ''' <summary>
  ''' The base constructor runs first, then the connection is opened with the connection string
  ''' stored in application settings.
  ''' </summary>
  Public Sub New()
    ' MyBase.New comes before OpenMyDatabase in every constructor, so the base class is fully set
    ' up before any database work begins.
    MyBase.New()
    OpenMyDatabase()
  End Sub

  ''' <summary>
  ''' Hands the library DataSet to the base class and then opens the settings-based connection.
  ''' </summary>
  Public Sub New(ByVal libDS As TransportLibraryDataSet)
    MyBase.New(libDS)
    OpenMyDatabase()
  End Sub

  ''' <summary>
  ''' Hands the inspection DataSet to the base class and then opens the settings-based connection.
  ''' </summary>
  Public Sub New(ByVal inspDS As TransportInspectionDataSet)
    MyBase.New(inspDS)
    OpenMyDatabase()
  End Sub

  ''' <summary>
  ''' Attaches the given database file rather than using the settings string. With integSec left at
  ''' True, Windows authentication is used and userID and password are ignored; with False, both are
  ''' written into the connection string.
  ''' </summary>
  Public Sub New(ByVal dbFullFileName As String, Optional integSec As Boolean = True, Optional userID As String = Nothing, Optional password As String = Nothing)
    MyBase.New()
    OpenMyDatabase(dbFullFileName, integSec, userID, password)
  End Sub

  ''' <summary>
  ''' Same file-based connection as the string-only overload, with a library DataSet passed to the
  ''' base class first.
  ''' </summary>
  Public Sub New(ByVal libDS As TransportLibraryDataSet, ByVal dbFullFileName As String, Optional integSec As Boolean = True, Optional userID As String = Nothing, Optional password As String = Nothing)
    MyBase.New(libDS)
    OpenMyDatabase(dbFullFileName, integSec, userID, password)
  End Sub

  ''' <summary>
  ''' Same file-based connection as the string-only overload, with an inspection DataSet passed to
  ''' the base class first.
  ''' </summary>
  Public Sub New(ByVal inspDS As TransportInspectionDataSet, ByVal dbFullFileName As String, Optional integSec As Boolean = True, Optional userID As String = Nothing, Optional password As String = Nothing)
    MyBase.New(inspDS)
    OpenMyDatabase(dbFullFileName, integSec, userID, password)
  End Sub

#End Region

#End Region

  ''' <summary>
  ''' Picks the connection string by whether a file name was passed: Nothing selects the
  ''' MainConnectionString setting, and any other value goes through BuildConnectionString. A failed
  ''' Open is shown in a message box with the connection string and the error text, and the method
  ''' then returns normally. The object is still constructed, with its connection left unopened.
  ''' </summary>
  Private Sub OpenMyDatabase(Optional ByVal dbFullFileName As String = Nothing, Optional integSec As Boolean = True, _
                                                                                                          Optional userID As String = Nothing, _
                                                                                                          Optional password As String = Nothing)
    If (dbFullFileName Is Nothing) Then
      Connection.ConnectionString = My.Settings.MainConnectionString
    Else
      ' Only the ConnectionString text of the builder is kept; the builder object itself is
      ' discarded after this line.
      Connection.ConnectionString = BuildConnectionString(dbFullFileName, integSec, userID, password).ConnectionString
    End If
    Try
      ' Opened once for the lifetime of the object. No method below opens or reopens it, so all
      ' later commands depend on this call having succeeded.
      Connection.Open()
    Catch ex As Exception
      MsgBox("TransportDesktop.vb::OpenMyDatabase open connection failed." & vbCrLf & "ConnectionString: " & Connection.ConnectionString & vbCrLf & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Closes the shared connection. Later Load, Find or FromTransport calls on this object would run
  ''' their commands against the closed connection.
  ''' </summary>
  Public Overrides Sub CloseMyDatabase()
    Connection.Close()
  End Sub

  ''' <summary>
  ''' Builds a string that attaches dbFileName as a database on a fixed named instance of the local
  ''' server. When integSecr is True, integrated security is switched on and no credentials appear
  ''' in the string. When it is False, UserID and Password are set from the arguments. For example,
  ''' a file path with the defaults gives that path as AttachDBFilename and Integrated
  ''' Security=True.
  ''' </summary>
  Private Function BuildConnectionString(ByVal dbFileName As String, Optional integSecr As Boolean = True, _
                                                                                   Optional userID As String = Nothing, _
                                                                                   Optional password As String = Nothing) As SqlConnectionStringBuilder
    Dim builder As New SqlConnectionStringBuilder
    ' The server and instance are fixed; only the attached file and the login differ from call to
    ' call.
    builder.DataSource = "(Local)\BraviTia"
    builder.AttachDBFilename = dbFileName
    If integSecr Then
      builder.IntegratedSecurity = True
    Else
      builder.UserID = userID
      builder.Password = password
    End If
    Return builder
  End Function

#Region "Load DataTables from database..."
#Region "Load Library Tables..."

  ''' <summary>
  ''' Delete the library from the database
  ''' </summary>
  ''' <param name="libraryName"></param>
  ''' <remarks>Should automatically delete all children, then the parent record</remarks>
  Protected Overrides Sub DeleteLibraryFromDB(ByVal libraryName As String)
    ' Runs a parameterized DELETE against the Libraries row with this name. Removal of any child
    ' rows depends on what the database does for this table; this method issues only the single
    ' statement.
    Dim cmd As SqlCommand = Connection.CreateCommand
    cmd.CommandText = "DELETE Libraries WHERE Name=@Name"
    ' A null name is sent as an empty string, so the @Name parameter always carries a value.
    cmd.Parameters.AddWithValue("@Name", If(libraryName, String.Empty))
    cmd.CommandType = CommandType.Text
    Try
      cmd.ExecuteNonQuery()
    Catch ex As Exception
      ' The error is shown to the user and is not rethrown.
      MsgBox(String.Format("Failed to delete Library '{0}' from database.", libraryName) & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub


  ''' <summary>
  ''' Runs spBackup_Libraries and loads its result sets into LibraryDataSet. Each result set goes
  ''' into the next table named in LibraryTables, in the order given, and OverwriteChanges replaces
  ''' existing rows that share a primary key. Returns True when the load finishes. On any error it
  ''' closes the reader, shows a message naming the library, and returns False.
  ''' </summary>
  Protected Overrides Function LoadLibraryTables(ByVal ID As Integer?) As Boolean
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim p As New SqlParameter
    Dim reader As SqlDataReader = Nothing
    cmd.CommandText = "spBackup_Libraries"
    cmd.CommandType = CommandType.StoredProcedure
    ' With no ID, the procedure is called with no parameters. With an ID, @ID is the only
    ' parameter passed.
    If ID.HasValue Then
      p.ParameterName = "@ID"
      p.Value = ID
      cmd.Parameters.Add(p)
    End If
    Try
      ' The reader is read by the Load call on the next line, which must consume it while the
      ' shared connection is free.
      reader = cmd.ExecuteReader
      ' No header row in XML file needs to be explicit about mapping to DataTable
      LibraryDataSet.Load(reader, LoadOption.OverwriteChanges, LibraryTables)
    Catch ex As Exception
      ' The reader can still be Nothing here if ExecuteReader itself failed, so it is only closed
      ' when it exists.
      If (Not reader Is Nothing) Then
        reader.Close()
      End If
      ' The library's name for the message comes from a second query on the same connection,
      ' through FindFieldByID on Libraries.Name. With no ID, the name part of the message is left
      ' empty.
      MsgBox(String.Format("Library {0} could not be loaded. {1}", If(ID.HasValue, FindFieldByID("Libraries", "Name", ID.Value), String.Empty), ex.Message), MsgBoxStyle.Exclamation, "Error exporting Library")
      Return False
    End Try
    Return True
  End Function

#End Region

#Region "Load Inspection Tables..."

  ''' <summary>
  ''' Load InspectionDataSet with ID inspection
  ''' </summary>
  ''' <param name="ID">Key value for inspection.</param>
  Protected Overrides Function LoadInspectionTables(ByVal ID As Integer?) As Boolean
    ' Inspection counterpart of LoadLibraryTables. It runs spBackup_Inspections, loads the result
    ' sets in order into the tables listed in InspectionTables, and returns True on success. On
    ' failure it returns False after a message that names the inspection looked up by ID.
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim p As New SqlParameter
    Dim reader As SqlDataReader = Nothing
    cmd.Parameters.Clear()
    cmd.CommandText = "spBackup_Inspections"
    cmd.CommandType = CommandType.StoredProcedure
    ' As with libraries, @ID is sent only when an ID is given; otherwise the procedure runs with
    ' no parameters.
    If ID.HasValue Then
      p.ParameterName = "@ID"
      p.Value = ID
      cmd.Parameters.Add(p)
    End If
    Try
      reader = cmd.ExecuteReader
      ' No header row in XML file needs to be explicit about mapping to DataTable
      InspectionDataSet.Load(reader, LoadOption.OverwriteChanges, InspectionTables)
    Catch ex As Exception
      If (Not reader Is Nothing) Then
        reader.Close()
      End If
      ' The name shown comes from Inspections.Name for the given ID, through a separate
      ' FindFieldByID query.
      MsgBox(String.Format("Inspection {0} could not be loaded.  {1}", If(ID.HasValue, FindFieldByID("Inspections", "Name", ID.Value), String.Empty), ex.Message), MsgBoxStyle.Exclamation, "Error exporting Inspection")
      Return False
    End Try
    Return True
  End Function

#End Region

  ''' <summary>
  ''' Loads the system lookup tables from spBackup_System into SystemDataSet. The procedure takes no
  ''' parameters, and its result sets go in order into the tables named in SystemTables. Returns
  ''' False after a message if the procedure or the load fails, and True otherwise.
  ''' </summary>
  Protected Overrides Function LoadSystemTypesTables() As Boolean
    Dim cmd As SqlCommand
    Dim reader As SqlDataReader = Nothing

    cmd = Connection.CreateCommand
    Try
      ' The command type and text are set inside the Try block, but only ExecuteReader and Load
      ' below can realistically fail.
      cmd.CommandType = CommandType.StoredProcedure
      cmd.CommandText = "spBackup_System"
      reader = cmd.ExecuteReader
      SystemDataSet.Load(reader, LoadOption.OverwriteChanges, SystemTables)
    Catch ex As Exception
      If (Not reader Is Nothing) Then
        reader.Close()
      End If
      MsgBox(String.Format("Failed to Load System tables." & vbCrLf & "Error: {0}", ex.Message))
      Return False
    End Try
    Return True
  End Function

#Region "Load History Tables..."

  ''' <summary>
  ''' Fills HistoryDataSet from spBackup_InspectionHistory, filtered by the values in
  ''' histFilterData. Returns False in two cases: when the query or the load fails, and when the
  ''' load succeeds but the InspectionHistory table has no rows. Each case shows its own message
  ''' first. Returns True only when at least one history row was loaded.
  ''' </summary>
  Protected Overrides Function LoadHistoryTables(ByVal histFilterData As HistoryFilterData) As Boolean
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim p As New SqlParameter
    Dim reader As SqlDataReader = Nothing
    cmd.CommandText = "spBackup_InspectionHistory"
    cmd.CommandType = CommandType.StoredProcedure
    ' Each filter field of histFilterData maps one-to-one onto a named procedure parameter, and
    ' all nine are always sent. How a blank or null filter value is treated is up to the
    ' procedure.
    With cmd.Parameters
      .AddWithValue("@InspectionName", histFilterData._FindByName)
      .AddWithValue("@InspectionAddressCity", histFilterData._FindByCity)
      .AddWithValue("@InspectionAddressState", histFilterData._FindByState)
      .AddWithValue("@InspectionAddressZip", histFilterData._FindByZip)
      .AddWithValue("@ClientName", histFilterData._FindByClientName)
      .AddWithValue("@Contacts", histFilterData._FindByContact)
      .AddWithValue("@Inspectors", histFilterData._FindByInspector)
      ' The date range is passed as given; the procedure decides whether the bounds are inclusive.
      .AddWithValue("@StartDate", histFilterData._startDate)
      .AddWithValue("@EndDate", histFilterData._endDate)
    End With
    Try
      reader = cmd.ExecuteReader
      ' No header row in XML file needs to be explicit about mapping to DataTable
      HistoryDataSet.Load(reader, LoadOption.OverwriteChanges, HistoryTables)
      ' The row count is checked after the load, so an empty result is reported as a failed backup
      ' even though no exception was thrown.
      If HistoryDataSet.Tables("InspectionHistory").Rows.Count = 0 Then
        MsgBox("Selected History Data for backup is empty.  Please select again.", MsgBoxStyle.Exclamation, "Backup History")
        Return False
      End If
    Catch ex As Exception
      If (Not reader Is Nothing) Then
        reader.Close()
      End If
      MsgBox(String.Format("Inspection History could not be loaded. {0}", ex.Message), MsgBoxStyle.Exclamation, "Error exporting History")
      Return False
    End Try
    Return True
  End Function

#End Region

#End Region

#Region "Object Inserts and Updates..."
#Region "Table ID Lookups..."

  ''' <summary>
  ''' Search table for existing record with matching key fields (primary key + unique indexes)
  ''' </summary>
  ''' <param name="dr">DataRow containing values to search against</param>
  ''' <returns>ID primary key that matches values in dr.  Otherwise returns Nothing.</returns>
  ''' <remarks>Must match all key values to avoid close, but wrong match.  If ANY key value is null, this search will fail.
  ''' </remarks>
  Protected Overrides Function FindHistoryID(ByVal dr As DataRow) As Integer?
    ' Looks up an InspectionHistory row through spInspectionHistory_GetID, matching on the row's
    ' Name and VirtualColumnsXML values. The ID comes back in the output parameter @ID. A DBNull
    ' result becomes Nothing, and any other value is converted to the Integer? return.
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As New SqlParameter
    cmd.CommandText = "spInspectionHistory_GetID"
    cmd.CommandType = CommandType.StoredProcedure
    param.ParameterName = "@ID"
    ' The initial -1 is only a placeholder; once the procedure has run, the value is whatever it
    ' wrote or DBNull.
    param.Value = -1
    param.Direction = ParameterDirection.Output
    ' GetSqlDbType(Integer) resolves to SqlDbType.Int, matching an integer identity column.
    param.SqlDbType = GetSqlDbType(GetType(Integer))
    cmd.Parameters.Add(param)
    ' The table name is sent as a fixed string alongside the two match values taken from the row.
    cmd.Parameters.AddWithValue("@TableName", "InspectionHistory")
    cmd.Parameters.AddWithValue("@Name", dr("Name"))
    cmd.Parameters.AddWithValue("@VirtualColumnsXML", dr("VirtualColumnsXML"))

    ' There is no Try block here, so a database error propagates to the caller instead of showing
    ' a message as the FromTransport methods do.
    cmd.ExecuteNonQuery()
    Dim value As Object = cmd.Parameters("@ID").Value
    ' An output parameter the procedure did not assign comes back as DBNull.Value, which this
    ' check maps to "not found".
    If Not value.Equals(DBNull.Value) Then
      Return value
    End If
    Return Nothing
  End Function

  ''' <summary>
  ''' Search Invoice table for existing record with matching key fields (primary key + unique indexes)
  ''' </summary>
  ''' <param name="parentID">The ID of the inspection matching the Invoice</param>
  ''' <returns>ID primary key of the matching Invoice.  Otherwise returns Nothing.</returns>
  ''' <remarks>Must match all key values to avoid close, but wrong match.  If ANY key value is null, this search will fail.
  ''' </remarks>
  Protected Overrides Function FindInvoiceID(ByVal parentID As Integer) As Integer?
    ' The inherited BuildSQL_SelectInvoiceID fills in the command text and parameters for the
    ' invoice tied to parentID. The first column of the first row is returned as the invoice ID,
    ' and DBNull becomes Nothing.
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim result As Object
    BuildSQL_SelectInvoiceID(cmd, parentID)
    result = cmd.ExecuteScalar
    ' This check handles DBNull only. ExecuteScalar gives Nothing, not DBNull, when the query
    ' returns no rows at all.
    If result.Equals(DBNull.Value) Then
      Return Nothing
    End If
    Return result
  End Function

  ''' <summary>
  ''' Search table for existing record with matching key fields (primary key + unique indexes)
  ''' </summary>
  ''' <param name="tableName">Name of the table to search</param>
  ''' <param name="searchField1">primary search field name, or only search field name</param>
  ''' <param name="value1">value for primary search field</param>
  ''' <param name="searchField2">secondary search field name</param>
  ''' <param name="value2">value for secondary search field</param>
  ''' <returns>ID primary key that matches the search values.  Otherwise returns Nothing.</returns>
  ''' <remarks>Must match all key values to avoid close, but wrong match.  If ANY key value is null, this search will fail.
  ''' </remarks>
  Protected Overrides Function FindID(ByVal tableName As String, ByVal searchField1 As String, ByVal value1 As String, _
                                                                                                     Optional searchField2 As String = Nothing, _
                                                                                                     Optional value2 As String = Nothing) As Integer?
    ' The command is built by the inherited BuildSQL_SelectID_1 from one or two field/value pairs.
    ' The scalar result is converted straight to Integer?, so the caller receives the first column
    ' of the first matching row.
    Dim cmd As SqlCommand = Connection.CreateCommand
    BuildSQL_SelectID_1(cmd, tableName, searchField1, value1, searchField2, value2)
    Return cmd.ExecuteScalar
  End Function

  ''' <param name="tableName">Name of the table to search</param>
  ''' <param name="parentFieldName">Name of the parent field</param>
  ''' <param name="parentID">Key to the parent table</param>
  ''' <param name="dr">DataRow containing unique values to search by</param>
  ''' <returns>ID primary key that matches values in dr.  Otherwise returns Nothing.</returns>
  ''' <remarks>this search will fail If ANY key value is null.</remarks>
  Protected Overrides Function FindID(ByVal tableName As String, ByVal parentFieldName As String, ByVal parentID As Object, ByVal dr As DataRow) As Integer?
    ' Like the field/value overload, except that the inherited BuildSQL_SelectID_2 takes its match
    ' values from dr and restricts the search to rows under parentID in parentFieldName.
    Dim cmd As SqlCommand = Connection.CreateCommand
    BuildSQL_SelectID_2(cmd, tableName, parentFieldName, parentID, dr)
    Return cmd.ExecuteScalar
  End Function

  ''' <summary>
  ''' Search table for existing record with matching key fields (primary key + unique indexes)
  ''' </summary>
  ''' <param name="tableName">Name of the table to search</param>
  ''' <param name="pk">Current table's primary key</param>
  ''' <returns>True if pk is a key value and record is found.</returns>
  Protected Overrides Function FindRecord(ByVal tableName As String, ByVal pk() As KeyPair) As Boolean
    ' Returns True when the query built by BuildSQL_SelectAllMultipleKeys returns at least one row
    ' for the given key pairs, and False when it returns none.
    Dim cmd As SqlCommand = Connection.CreateCommand
    BuildSQL_SelectAllMultipleKeys(cmd, tableName, pk)
    ' ExecuteScalar returns Nothing only when the result set has no rows. A matching row whose
    ' first column is NULL yields DBNull, which still counts as found.
    If cmd.ExecuteScalar Is Nothing Then
      Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' Reads one field of one row by ID through the inherited BuildSQL_SelectFieldByID. It is used to
  ''' put names into error messages, as in LoadLibraryTables and the invoice handlers.
  ''' </summary>
  Protected Overrides Function FindFieldByID(ByVal tableName As String, ByVal fieldName As String, ByVal ID As Integer) As Object
    Dim cmd As SqlCommand = Connection.CreateCommand
    BuildSQL_SelectFieldByID(cmd, tableName, fieldName, ID)
    Return cmd.ExecuteScalar
  End Function
#End Region

#Region "Update from Transport..."

  Protected Overrides Sub Libraries_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraries_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    ' The loop covers every column of the row, in the table's column order, including ID.
    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      ' The row's value is set first and then overwritten below for @ID, and for @Name when a new
      ' name is set.
      param.Value = row(index)
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Name") Then
        ' With NewName empty or Nothing, the transport's own name is kept.
        If (Not String.IsNullOrEmpty(currentImportInfo.NewName)) Then ' we have to set name to new name.
          param.Value = currentImportInfo.NewName
        End If
      End If
      ' The SqlDbType comes from the column's .NET type, not from the value. A DBNull value in a
      ' String column is therefore still typed NVarChar.
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      ' The ItemRestored event is raised only after the procedure completes without error.
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update Libraries Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  Protected Overrides Function Libraries_InsertFromTransport(ByVal row As DataRow) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraries_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      ' The name comparison is case-sensitive, so only a column named exactly "ID" is skipped.
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.Value = row(index)
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      ' GetNewID runs right after the insert, on the same connection, to read the identity value
      ' the insert just created.
      newID = GetNewID("Libraries")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert Libraries Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    ' newID is still -1 here when the insert threw, because the assignment from GetNewID never
    ' ran.
    Return newID
  End Function
#End Region

#Region "LibrarySections: Update/Insert"

  Protected Overrides Sub LibrarySections_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibrarySections_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      ' The IDs from the transport side are never sent for these two columns; the desktop IDs
      ' replace them, so the row lands under the correct desktop parent.
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    ' Added after the column loop, so the extra flag sits after the column parameters. Because the
    ' procedure binds parameters by name, their order in the collection does not matter.
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update LibrarySections Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  Protected Overrides Function LibrarySections_InsertFromTransport(ByVal row As DataRow, parentDesktopID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibrarySections_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = parentDesktopID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    ' Inserts send @RecalcSort where updates send @IgnoreSort; both are added only for a NewCopy
    ' import.
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      ' The table name passed to GetNewID must be the table the procedure inserted into, or the
      ' identity of a different table is returned.
      newID = GetNewID("LibrarySections")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LibrarySections Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "LibraryCategories: Update/Insert"

  Protected Overrides Sub LibraryCategories_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryCategories_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update LibraryCategories Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  Protected Overrides Function LibraryCategories_InsertFromTransport(ByVal row As DataRow, parentDesktopID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryCategories_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = parentDesktopID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("LibraryCategories")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LibraryCategories Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "LibraryComponents: Update/Insert"

  Protected Overrides Sub LibraryComponents_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryComponents_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update LibraryComponents Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a LibraryComponents row under parentDesktopID and returns its LibraryComponents
  ''' identity, or -1 if the procedure threw.
  ''' </summary>
  Protected Overrides Function LibraryComponents_InsertFromTransport(ByVal row As DataRow, parentDesktopID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryComponents_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = parentDesktopID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("LibraryComponents")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LibraryComponents Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Library Narratives: Update/Insert"

  ''' <summary>
  ''' Updates a LibraryNarratives row. The mapping matches the other child tables, but the error
  ''' message identifies the row by its Summary column, because these rows are labelled by summary
  ''' rather than by name.
  ''' </summary>
  Protected Overrides Sub LibraryNarratives_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryNarratives_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      ' The row's Summary column must exist, or building this message itself throws from inside
      ' the Catch block.
      MsgBox("Failed to update LibraryNarratives Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a LibraryNarratives row under parentDesktopID. As with the other inserts, the returned
  ''' ID is the LibraryNarratives identity, or -1 on failure.
  ''' </summary>
  Protected Overrides Function LibraryNarratives_InsertFromTransport(ByVal row As DataRow, parentDesktopID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryNarratives_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = parentDesktopID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("LibraryNarratives")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LibraryNarratives Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "LibraryNarrativePictures: Update/Insert"

  Protected Overrides Sub LibraryNarrativePictures_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryNarrativePictures_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update LibraryNarrativePictures Record " & row("Caption") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a LibraryNarrativePictures row under parentDesktopID and returns the new picture
  ''' identity, or -1; the row's picture data, if any, is sent as VarBinary.
  ''' </summary>
  Protected Overrides Function LibraryNarrativePictures_InsertFromTransport(ByVal row As DataRow, parentDesktopID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryNarrativePictures_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = parentDesktopID
        Else
          param.Value = row(index)
        End If
        ' A Byte() column maps to VarBinary in GetSqlDbType, so picture data travels as a binary
        ' parameter.
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("LibraryNarrativePictures")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LibraryNarrativePictures Record " & row("Caption") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "LibraryDocuments: Update/Insert"

  ''' <summary>
  ''' Updates a LibraryDocuments row, with the usual desktop ID and parent substitutions and sort
  ''' flag.
  ''' </summary>
  Protected Overrides Sub LibraryDocuments_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryDocuments_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update LibraryDocuments Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a LibraryDocuments row under parentDesktopID and returns the LibraryDocuments
  ''' identity, or -1 on failure.
  ''' </summary>
  Protected Overrides Function LibraryDocuments_InsertFromTransport(ByVal row As DataRow, parentDesktopID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryDocuments_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = parentDesktopID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("LibraryDocuments")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LibraryDocuments Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Library General Comments: Update/Insert"

  ''' <summary>
  ''' Updates a LibraryGeneralComments row. Comments hang from the parent passed in desktopParentID,
  ''' and failures are reported by Summary.
  ''' </summary>
  Protected Overrides Sub LibraryGeneralComments_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryGeneralComments_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update LibraryGeneralComments Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a LibraryGeneralComments row under parentDesktopID and returns its identity, or -1 on
  ''' failure.
  ''' </summary>
  Protected Overrides Function LibraryGeneralComments_InsertFromTransport(ByVal row As DataRow, parentDesktopID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLibraryGeneralComments_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = parentDesktopID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("LibraryGeneralComments")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LibraryGeneralComments Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Inspections: Update/Insert"

  Protected Overrides Sub Inspections_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspections_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Name") AndAlso (Not String.IsNullOrEmpty(currentImportInfo.NewName)) Then ' name could have been renamed from new name ( new name might not equal InspectionName if it was a duplicate.)
        param.Value = currentImportInfo.NewName
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update Inspections Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an Inspections row from transport data with every column except ID, and returns the
  ''' new Inspections identity, or -1. NewName is not applied here, so the row's own Name is
  ''' inserted.
  ''' </summary>
  Protected Overrides Function Inspections_InsertFromTransport(ByVal row As DataRow) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspections_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.Value = row(index)
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("Inspections")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert Inspections Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "InspectionSections: Update/Insert"

  Protected Overrides Sub InspectionSections_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionSections_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionSections Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionSections row under desktopParentID and returns the InspectionSections
  ''' identity for use as the parent of its categories, or -1 on failure.
  ''' </summary>
  Protected Overrides Function InspectionSections_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionSections_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionSections")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionSections Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "InspectionCategories: Update/Insert"

  ''' <summary>
  ''' Updates an InspectionCategories row, re-parented to the desktop section ID in desktopParentID.
  ''' </summary>
  Protected Overrides Sub InspectionCategories_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionCategories_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionCategories Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionCategories row under desktopParentID and returns the new identity, or -1
  ''' on failure.
  ''' </summary>
  Protected Overrides Function InspectionCategories_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionCategories_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionCategories")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionCategories Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "InspectionComponents: Update/Insert"

  Protected Overrides Sub InspectionComponents_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionComponents_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionComponents Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionComponents row under desktopParentID and returns its identity, or -1.
  ''' </summary>
  Protected Overrides Function InspectionComponents_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionComponents_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionComponents")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionComponents Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Inspection Narratives: Update/Insert"

  ''' <summary>
  ''' Updates an InspectionNarratives row. The parent comes from desktopParentID, and failures are
  ''' reported by Summary.
  ''' </summary>
  Protected Overrides Sub InspectionNarratives_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionNarratives_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionNarratives Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionNarratives row under desktopParentID and returns the InspectionNarratives
  ''' identity, or -1 on failure.
  ''' </summary>
  Protected Overrides Function InspectionNarratives_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionNarratives_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionNarratives")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionNarratives Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "InspectionNarrativePictures: Update/Insert"

  ''' <summary>
  ''' Updates an InspectionNarrativePictures row, re-parented to the desktop narrative ID; errors
  ''' name the Caption.
  ''' </summary>
  Protected Overrides Sub InspectionNarrativePictures_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionNarrativePictures_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionNarrativePictures Record " & row("Caption") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionNarrativePictures row under desktopParentID and returns its identity, or
  ''' -1.
  ''' </summary>
  Protected Overrides Function InspectionNarrativePictures_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionNarrativePictures_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionNarrativePictures")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionNarrativePictures Record " & row("Caption") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Inspection Documents: Update/Insert"

  Protected Overrides Sub InspectionDocuments_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionDocuments_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionDocuments Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionDocuments row under desktopParentID and returns the new identity, or -1
  ''' on failure.
  ''' </summary>
  Protected Overrides Function InspectionDocuments_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionDocuments_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionDocuments")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionDocuments Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Inspection Contacts: Update/Insert"

  Protected Overrides Sub InspectionContacts_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionContacts_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Inspection_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionContacts Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  Protected Overrides Function InspectionContacts_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionContacts_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Inspection_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionContacts")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionContacts Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Inspection General Comments: Update/Insert"

  Protected Overrides Sub InspectionGeneralComments_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionGeneralComments_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Parent_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update InspectionGeneralComments Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionGeneralComments row under desktopParentID and returns its identity, or -1
  ''' on failure.
  ''' </summary>
  Protected Overrides Function InspectionGeneralComments_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionGeneralComments_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Parent_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionGeneralComments")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InspectionGeneralComments Record " & row("Summary") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Invoices: Update/Insert"

  Protected Overrides Sub Invoices_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer?)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInvoices_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Inspection_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      ' This default label is used when the invoice has no inspection ID.
      Dim inspName As String = "non-inspection linked invoice"
      ' The name lookup has its own Try because it runs a second query. Its failure is shown
      ' separately, and the outer error message is shown after it in either case.
      Try
        If (desktopParentID.HasValue) Then
          ' The nullable ID is converted to Integer for the FindFieldByID call; the HasValue test
          ' above ensures there is a value to convert.
          inspName = FindFieldByID("Inspections", "Name", desktopParentID)
        End If
      Catch ex2 As Exception
        MsgBox("Failed to update Invoices Record, invalid InspectionID: " & desktopParentID.Value.ToString & vbCrLf & vbCrLf & "Error: " & ex2.Message)
      End Try
      MsgBox("Failed to update Invoices Record for Inspection: " & inspName & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  Protected Overrides Function Invoices_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer?) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInvoices_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Inspection_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("Invoices")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      Dim inspName As String = "non-inspection linked invoice"
      Try
        If desktopParentID.HasValue Then
          ' Reads Inspections.Name so the message can say which inspection the failed invoice
          ' belonged to.
          inspName = FindFieldByID("Inspections", "Name", desktopParentID)
        End If
      Catch ex2 As Exception
        MsgBox("Failed to insert Invoices Record, invalid InspectionID: " & desktopParentID.Value.ToString & vbCrLf & vbCrLf & "Error: " & ex2.Message)
      End Try
      MsgBox("Failed to insert Invoices Record for Inspection: " & inspName & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

#Region "Invoice Line Items: Update/Insert"

  ''' <summary>
  ''' Updates an InvoiceLineItems row. The parent column is Invoice_ID and receives the desktop
  ''' invoice ID. Line items have no name, so a failure is reported by Description and Cost.
  ''' </summary>
  Protected Overrides Sub InvoiceLineItems_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Integer)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInvoiceLineItems_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@Invoice_ID") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      ' ToString on both columns keeps the concatenation working when either holds DBNull, which
      ' turns into an empty string.
      MsgBox("Failed to update InvoiceLineItems Record " & row("Description").ToString & "," & row("Cost").ToString & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InvoiceLineItems row under the desktop invoice in desktopParentID and returns its
  ''' identity, or -1. No sort parameter is sent.
  ''' </summary>
  Protected Overrides Function InvoiceLineItems_InsertFromTransport(ByVal row As DataRow, desktopParentID As Integer) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInvoiceLineItems_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@Invoice_ID") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InvoiceLineItems")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert InvoiceLineItems Record " & row("Description").ToString & "," & row("Cost").ToString & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region

  Protected Overrides Sub Contacts_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spContacts_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update Contacts Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a Contacts row with every column except ID and returns the Contacts identity, or -1 on
  ''' failure.
  ''' </summary>
  Protected Overrides Function Contacts_InsertFromTransport(ByVal row As DataRow) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spContacts_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then  ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        param.Value = row(index)
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("Contacts")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert Contacts Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function

  ''' <summary>
  ''' Updates a LookupTypes row with every column passed exactly as in the transport row. No ID or
  ''' parent is substituted, so the procedure has to locate the row by the values the row already
  ''' carries, such as its Key.
  ''' </summary>
  Protected Overrides Sub LookupTypes_UpdateFromTransport(ByVal row As DataRow)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLookupTypes_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      param.Value = row(index)
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update LookupTypes Record " & row("Key") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a LookupTypes row. Its own Key is returned instead of an identity, because child
  ''' LookupValues rows refer to their type through LookupType_Key. The Key is returned whether or
  ''' not the insert succeeded.
  ''' </summary>
  Protected Overrides Function LookupTypes_InsertFromTransport(ByVal row As DataRow) As Object
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLookupTypes_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        param.Value = row(index)
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LookupTypes Record " & row("Key") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    ' Returned as Object because the key is not an integer identity like the IDs returned by the
    ' other insert methods.
    Return row("Key")
  End Function

  Protected Overrides Sub LookupValues_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow, desktopParentID As Object)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLookupValues_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      ElseIf param.ParameterName.Equals("@LookupType_Key") Then
        param.Value = desktopParentID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      ' The message identifies the row by its type key and value together, since the value alone
      ' need not be unique across types.
      MsgBox("Failed to update LookupValues Record " & row("LookupType_Key") & "," & row("Value") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a LookupValues row under the type key in desktopParentID and returns the new
  ''' LookupValues identity, or -1 on failure.
  ''' </summary>
  Protected Overrides Function LookupValues_InsertFromTransport(ByVal row As DataRow, desktopParentID As Object) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spLookupValues_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' Don't want to set the ID parameter.  Insert method will set
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        If param.ParameterName.Equals("@LookupType_Key") Then
          param.Value = desktopParentID
        Else
          param.Value = row(index)
        End If
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("LookupValues")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert LookupValues Record " & row("LookupType_Key") & "," & row("Value") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function

  ''' <summary>
  ''' Updates a NarrativeTypes row. It has no parent column but still sends the NewCopy sort flag.
  ''' </summary>
  Protected Overrides Sub NarrativeTypes_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spNarrativeTypes_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    DetermineSortParam(cmd, "@IgnoreSort")
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update NarrativeTypes Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  Protected Overrides Function NarrativeTypes_InsertFromTransport(ByVal row As DataRow) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spNarrativeTypes_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then  ' don't want to set the ID parameter. Insert method will set.
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        param.Value = row(index)
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    DetermineSortParam(cmd, "@RecalcSort")
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("NarrativeTypes")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert NarrativeTypes Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function

  Protected Overrides Sub CompanyInfo_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spCompanyInfo_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update CompanyInfo Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts a CompanyInfo row and returns its identity, or -1 on failure; the error message uses
  ''' the CompanyName column.
  ''' </summary>
  Protected Overrides Function CompanyInfo_InsertFromTransport(ByVal row As DataRow) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spCompanyInfo_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' don't want to set the ID parameter.  Insert method will set.
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        param.Value = row(index)
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("CompanyInfo")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert CompanyInfo Record " & row("CompanyName") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function

#Region "Inspection History: Update/Insert"

  Protected Overrides Sub InspectionHistory_UpdateFromTransport(ByVal desktopID As Integer, ByVal row As DataRow)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionHistory_UpdateFromTransport"
    cmd.CommandType = CommandType.StoredProcedure

    For index As Integer = 0 To row.ItemArray.Length - 1
      param = New SqlParameter
      param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
      If param.ParameterName.Equals("@ID") Then
        param.Value = desktopID
      Else
        param.Value = row(index)
      End If
      param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
      cmd.Parameters.Add(param)
    Next index
    Try
      cmd.ExecuteNonQuery()
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to update Inspection History Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Inserts an InspectionHistory row without its ID and returns the new InspectionHistory
  ''' identity, or -1 if the insert failed.
  ''' </summary>
  Protected Overrides Function InspectionHistory_InsertFromTransport(ByVal row As DataRow) As Integer?
    Dim newID As Integer = -1
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim param As SqlParameter
    cmd.CommandText = "spInspectionHistory_InsertFromTransport"
    cmd.CommandType = CommandType.StoredProcedure
    For index As Integer = 0 To row.ItemArray.Length - 1
      If Not row.Table.Columns(index).ColumnName.Equals("ID") Then ' don't want to set the ID parameter.  Insert method will set.
        param = New SqlParameter
        param.ParameterName = String.Format("@{0}", row.Table.Columns(index).ColumnName)
        param.Value = row(index)
        param.SqlDbType = GetSqlDbType(row.Table.Columns(index).DataType)
        cmd.Parameters.Add(param)
      End If
    Next index
    Try
      cmd.ExecuteNonQuery()
      newID = GetNewID("InspectionHistory")
      RaiseEventItemRestored(Me)
    Catch ex As Exception
      MsgBox("Failed to insert Inspection History Record " & row("Name") & vbCrLf & vbCrLf & "Error: " & ex.Message)
    End Try
    Return newID
  End Function
#End Region
#End Region

  ''' <summary>
  ''' Supplies a command on the shared connection and an empty reader variable to the inherited
  ''' SyncDeletedItems overload, which does the real work for the named child table. The IDsImported
  ''' list and parentID are passed through unchanged.
  ''' </summary>
  Protected Overrides Sub SyncDeletedItems(ByVal currentChildTableName As String, ByVal IDsImported As ArrayList, parentID As Object)
    Dim cmd As SqlCommand = Connection.CreateCommand
    Dim reader As SqlDataReader = Nothing
    Me.SyncDeletedItems(cmd, reader, currentChildTableName, IDsImported, parentID)
  End Sub

  ''' <summary>
  ''' Run after insert to get new Record's ID
  ''' </summary>
  ''' <param name="tableName">Name of table to query</param>
  Private Function GetNewID(ByVal tableName As String) As Integer
    ' Reads the last identity value the server generated for tableName, through IDENT_CURRENT, and
    ' converts it to Integer. That value is per table, not per connection, so it matches the row
    ' just inserted only while no other session inserts into the same table in between.
    Dim cmd As SqlCommand = Connection.CreateCommand
    ' The table name is placed into the SQL text rather than bound as a parameter. It always comes
    ' from the fixed literals in the insert methods above.
    cmd.CommandText = String.Format("SELECT IDENT_CURRENT('{0}')", tableName)
    cmd.CommandType = CommandType.Text
    Return cmd.ExecuteScalar
  End Function

  ''' <summary>
  ''' Maps a column's .NET type to the SqlDbType used for its parameter, by comparing the type's
  ''' full name. For example, an Int32 column gives Int, a String column gives NVarChar, and a
  ''' Byte() column gives VarBinary. Any other type shows a message naming the unrecognized type.
  ''' </summary>
  Private Function GetSqlDbType(ByVal sysType As Type) As System.Data.SqlDbType
    Dim typeToFind As String = sysType.FullName
    Select Case (typeToFind)
      Case "System.String"
        Return SqlDbType.NVarChar
      Case "System.Int16"
        Return SqlDbType.SmallInt
      Case "System.Int32"
        Return SqlDbType.Int
      Case "System.Int64"
        Return SqlDbType.BigInt
      Case "System.Boolean"
        Return SqlDbType.Bit
      Case "System.DateTime"
        Return SqlDbType.DateTime
      Case "System.Decimal"
        Return SqlDbType.Decimal
      Case "System.Double"
        Return SqlDbType.Float
      Case "System.Single"
        Return SqlDbType.Real
      ' FullName for a byte array is "System.Byte[]", which is why this case is separate from the
      ' single-byte "System.Byte" case below.
      Case "System.Byte[]" ' used for certain image fields
        Return SqlDbType.VarBinary
      Case "System.Byte"
        Return SqlDbType.TinyInt
      Case Else
        MsgBox("TransportDesktop.vb GetSqlDbType() unrecognized type " & sysType.FullName)
    End Select
  End Function

  Private Sub DetermineSortParam(ByRef cmd As SqlCommand, ByVal paramName As String)
    ' currentImportInfo is the same import state whose NewName the Libraries and Inspections
    ' updates read.
    If (currentImportInfo.ImportAction = ImportActionEnum.NewCopy) Then
      ' In this special case, we need to set sort information in the UpdateFromTransport.
      Dim param As Object = New SqlParameter
      ' param is declared As Object, so this and the next three assignments are resolved at run
      ' time against the SqlParameter.
      param.ParameterName = paramName
      ' 1 is the only value ever sent; when the flag does not apply, the parameter is simply not
      ' added.
      param.Value = 1
      param.SqlDbType = SqlDbType.Bit
      cmd.Parameters.Add(param)
    End If
  End Sub

End Class
