' Moves libraries, inspections, system lookup data and inspection history between the database and
' four typed transport datasets, and between those datasets and XML files. Export methods clear
' the matching dataset rows and have the derived class load them from the database, and Save and
' Load methods write or read the XML, with a version row put in before each write. Import methods
' run after a Load: they walk each top-level row, find its database ID by a per-table key, update
' or insert the row, then recurse through the child tables that MySchema lists, passing down the
' new database ID. The shared currentImportInfo tells that recursion which dataset to read and
' whether Modify should delete database rows the file lacks. All database access is left to
' MustOverride members, and progress is reported through the RestoreStarted, ItemRestored and
' RestoreComplete events.
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports DorraNex.Residential.DAL
Imports DorraNex.Common
Imports DorraNex.Common.Transport
Imports DorraNex.Common.History

''' <summary>
''' A derived class supplies the database side: ID lookups, per-table insert and update, loading
''' tables into the datasets, and deleting rows left out of a Modify import.
''' </summary>
Public MustInherit Class TransportBase

    ''' <summary>
    ''' Filled by the Export and Load methods and read by the Import and Save methods. Only the
    ''' parameterless constructor creates all four.
    ''' </summary>
    Public ReadOnly SystemDataSet As TransportSystemDataSet
    Public ReadOnly LibraryDataSet As TransportLibraryDataSet
    Public ReadOnly InspectionDataSet As TransportInspectionDataSet
    Public ReadOnly HistoryDataSet As TransportInspectionHistoryDataSet
    ''' <summary>
    ''' Lists of table names for each dataset. In this class only SystemTables is walked, by
    ''' ImportSystemTypes, and it is walked in the order listed.
    ''' </summary>
    Protected LibraryTables() As String = _
      {"Libraries", _
     "LibrarySections", _
     "LibraryCategories", _
     "LibraryComponents", _
     "LibraryNarratives", _
     "LibraryNarrativePictures", _
     "LibraryDocuments", _
     "LibraryGeneralComments"}
    Protected InspectionTables() As String = _
      {"Inspections", _
     "InspectionSections", _
     "InspectionCategories", _
     "InspectionComponents", _
     "InspectionNarratives", _
     "InspectionNarrativePictures", _
     "InspectionDocuments", _
     "InspectionContacts", _
     "InspectionGeneralComments", _
     "Invoices", _
     "InvoiceLineItems"}
    Protected SystemTables() As String = _
      {"NarrativeTypes", _
       "LookupTypes", _
       "LookupValues", _
       "CompanyInfo"}
    Protected SystemContactsTables() As String = _
      {"Contacts", _
       "ContactCategories"}
    Protected HistoryTables() As String = {"InspectionHistory"}

    ''' <summary>
    ''' Shared import state. Each Import method sets it before importing any row, and
    ''' ImportChildrenFromTransport reads its ImportType to choose the dataset and its ImportAction
    ''' to decide whether to prune database rows. It must hold the entry for the row being imported
    ''' when the recursion starts.
    ''' </summary>
    Protected currentImportInfo As ImportInfo

    ''' <summary>
    ''' StartRestore raises RestoreStarted with the total row count, and every Import method that
    ''' gets past its checks raises RestoreComplete at its end. ItemRestored is raised only through
    ''' RaiseEventItemRestored.
    ''' </summary>
    Public Event RestoreComplete(ByVal Sender As Object, ByVal E As System.EventArgs)
    Public Event ItemRestored(ByVal Sender As Object, ByVal E As RestoreProgressEventArgs)
    Public Event RestoreStarted(ByVal Sender As Object, ByVal E As RestoreProgressEventArgs)
    ''' <summary>
    ''' Progress data for the restore events. Max carries the total row count when the state is
    ''' Started, and 0 when it is InProg.
    ''' </summary>
    Public Class RestoreProgressEventArgs
        Inherits EventArgs
        Public Enum ProgressState
            Started
            InProg
            Completed
        End Enum

        Public ReadOnly Max As Integer
        Public ReadOnly ProgState As ProgressState

        Public Sub New(ByVal state As ProgressState, ByVal Max As Integer)
            MyBase.New()
            ProgState = state
            Me.Max = Max
        End Sub
    End Class
    ''' <summary>
    ''' The parent link of a table as read from MySchema: the foreign-key column in the child and
    ''' the name of the parent table.
    ''' </summary>
    Protected Structure TableFieldInfo
        Public FieldName As String
        Public TableName As String
    End Structure
    ''' <summary>
    ''' A column name and value pair. FindRecord and BuildSQL_SelectAllMultipleKeys use these to
    ''' match rows on one or two columns.
    ''' </summary>
    Protected Structure KeyPair
        Public Key As String
        Public Value As Object
    End Structure

#Region "Public Methods"
    ''' <summary>
    ''' Creates all four datasets empty, so every member of this class can be used on the instance.
    ''' </summary>
    Public Sub New()
        SystemDataSet = New TransportSystemDataSet
        LibraryDataSet = New TransportLibraryDataSet
        InspectionDataSet = New TransportInspectionDataSet
        HistoryDataSet = New TransportInspectionHistoryDataSet
    End Sub
    ''' <summary>
    ''' Each of these constructors sets only the one dataset it is given and leaves the other three
    ''' Nothing. On such an instance, use only the members that touch the given dataset.
    ''' </summary>
    Public Sub New(ByVal libDS As TransportLibraryDataSet)
        LibraryDataSet = libDS
    End Sub
    Public Sub New(ByVal inspDS As TransportInspectionDataSet)
        InspectionDataSet = inspDS
    End Sub
    Public Sub New(ByVal sysTypesDS As TransportSystemDataSet)
        SystemDataSet = sysTypesDS
    End Sub
    Public Sub New(ByVal historyDS As TransportInspectionHistoryDataSet)
        HistoryDataSet = historyDS
    End Sub
    Public MustOverride Sub CloseMyDatabase()
    Protected MustOverride Sub DeleteLibraryFromDB(ByVal libraryName As String)

    ''' <summary>
    ''' Empties every table in all four datasets, Version tables included. The database is not
    ''' touched.
    ''' </summary>
    Public Sub ClearAll()
        InspectionDataSet.Clear()
        LibraryDataSet.Clear()
        SystemDataSet.Clear()
        HistoryDataSet.Clear()
    End Sub
    ''' <summary>
    ''' Reads the library's Name from the database through the derived FindFieldByID, then removes
    ''' the dataset row with that name. If the ID has no database row, nothing is removed.
    ''' </summary>
    Public Sub ClearLibrary(ID As Integer)
        Dim name As String
        name = CType(FindFieldByID("Libraries", "Name", ID), String)
        If Not name Is Nothing Then
            ClearLibrary(name)
        End If
    End Sub
    ''' <summary>
    ''' Removes the first Libraries row whose Name equals libraryName. A name that matches no row
    ''' leaves the dataset as it was.
    ''' </summary>
    Public Sub ClearLibrary(ByVal libraryName As String)
        Dim dr As DataRow
        For Each dr In LibraryDataSet.Tables("Libraries").Rows()
            If dr("Name").Equals(libraryName) Then
                dr.Delete()
                ' Delete only marks an unchanged row as Deleted. AcceptChanges then removes it
                ' from the table, so a later export or save does not carry it.
                LibraryDataSet.AcceptChanges()
                ' The row collection has just changed, so the loop must stop here. Only the first
                ' match is removed.
                Return ' found and deleted
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works like ClearLibrary(ID), but for the Inspections table.
    ''' </summary>
    Public Sub ClearInspection(ID As Integer)
        Dim name As String
        name = CType(FindFieldByID("Inspections", "Name", ID), String)
        If Not name Is Nothing Then
            ClearInspection(name)
        End If
    End Sub
    Public Sub ClearInspection(ByVal inspectionName As String)
        Dim dr As DataRow
        For Each dr In InspectionDataSet.Tables("Inspections").Rows()
            If dr("Name").Equals(inspectionName) Then
                dr.Delete()
                InspectionDataSet.AcceptChanges()
                Return ' found and deleted
            End If
        Next
    End Sub
    Public Sub ClearInspections()
        InspectionDataSet.Clear()
    End Sub
    Public Sub ClearSystemTypes()
        SystemDataSet.Clear()
    End Sub
    Public Sub ClearHistory()
        HistoryDataSet.Clear()
    End Sub
    ''' <summary>
    ''' Each Load method replaces the whole content of one dataset with the XML file; ReadXmlFile
    ''' clears the dataset first. Any of these must run before the matching Import method.
    ''' </summary>
    Public Sub LoadLibraryFromFile(ByVal xmlFullFileName As String)
        ReadXmlFile(LibraryDataSet, xmlFullFileName)
    End Sub
    Public Sub LoadInspectionFromFile(ByVal xmlFullFileName As String)
        ReadXmlFile(InspectionDataSet, xmlFullFileName)
    End Sub
    Public Sub LoadSystemTypesFromFile(ByVal xmlFullFileName As String)
        ReadXmlFile(SystemDataSet, xmlFullFileName)
    End Sub
    Public Sub LoadHistoryFromFile(ByVal xmlFullFileName As String)
        ReadXmlFile(HistoryDataSet, xmlFullFileName)
    End Sub
    ''' <summary>
    ''' Each Save method writes one dataset to XML, after refreshing its Version row.
    ''' </summary>
    Public Sub SaveLibraryToFile(ByVal xmlFullFileName As String)
        WriteXmlFile(LibraryDataSet, xmlFullFileName)
    End Sub
    Public Sub SaveInspectionToFile(ByVal xmlFullFileName As String)
        WriteXmlFile(InspectionDataSet, xmlFullFileName)
    End Sub
    Public Sub SaveSystemTypesToFile(ByVal xmlFullFileName As String)
        WriteXmlFile(SystemDataSet, xmlFullFileName)
    End Sub
    Public Sub SaveHistoryToFile(ByVal xmlFullFileName As String)
        WriteXmlFile(HistoryDataSet, xmlFullFileName)
    End Sub
    ''' <summary>
    ''' Wraps the single ID in a one-element array and passes it to ExportLibraries.
    ''' </summary>
    Public Sub ExportLibrary(ByVal ID As Integer)
        Dim a() As Integer = {ID}
        ExportLibraries(a)
    End Sub
    ''' <summary>
    ''' Copies libraries from the database into LibraryDataSet, one ID at a time. The dataset is not
    ''' cleared first, so several libraries can be gathered into one dataset and then saved to one
    ''' file.
    ''' </summary>
    Public Sub ExportLibraries(ByVal IDarray() As Integer)
        For Each libID As Integer In IDarray
            ' Removing any row with the same name first keeps a repeated export of the same
            ' library from adding a second Libraries row before LoadLibraryTables reloads it.
            ClearLibrary(libID)
            LoadLibraryTables(libID)
        Next
    End Sub
    Public Sub ExportInspection(ByVal ID As Integer)
        Dim a() As Integer = {ID}
        ExportInspections(a)
    End Sub
    Public Sub ExportInspections(ByVal IDarray() As Integer)
        For Each inspID As Integer In IDarray
            ClearInspection(inspID)
            LoadInspectionTables(inspID)
        Next
    End Sub
    Public Sub ExportInspectionsToMobile(ByVal IDarray() As Integer)
        MsgBox("Not Yet Implemented")
    End Sub
    Public Sub ExportLibrariesToMobile(ByVal IDarray() As Integer)
        MsgBox("Not Yet Implemented")
    End Sub
    ''' <summary>
    ''' Unlike library and inspection export, this clears every system table and reloads them all
    ''' together.
    ''' </summary>
    Public Sub ExportSystemTypes()
        ClearSystemTypes()
        LoadSystemTypesTables()
    End Sub
    ''' <summary>
    ''' Empties the history dataset and returns whatever the derived LoadHistoryTables reports for
    ''' the given filter.
    ''' </summary>
    Public Function ExportHistory(ByVal histFilterData As DorraNex.Common.History.MDIPanels.InspectionHistoryBase.HistoryFilterData) As Boolean
        ClearHistory()
        Return LoadHistoryTables(histFilterData)
    End Function
    Public Sub ImportLibrary(ByVal impInfo As ImportInfo)
        Dim a() As ImportInfo = {impInfo}
        ImportLibraries(a)
    End Sub
    ''' <summary>
    ''' Writes the libraries named in libImportInfo from LibraryDataSet into the database, one entry
    ''' at a time, following each entry's ImportAction.
    ''' </summary>
    Public Sub ImportLibraries(ByVal libImportInfo() As ImportInfo)

        ' An empty Libraries table means no file was loaded. The method then returns before
        ' RestoreStarted, so RestoreComplete is not raised either.
        If LibraryDataSet.Tables("Libraries").Rows.Count = 0 Then
            MsgBox("Libraries do not exist.  Did you forget to Load the TransportDataSet?", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Reports the total row count of every table in the dataset as the progress maximum.
        StartRestore(LibraryDataSet)

        Dim feedDR As DataRow = Nothing
        For j As Integer = 0 To libImportInfo.Length - 1
            currentImportInfo = libImportInfo(j)
            ' For Replace, the existing database library named OldName is deleted before import.
            ' This happens only when the dataset holds a row with that name, so the import then
            ' inserts the library fresh instead of updating it.
            If currentImportInfo.ImportAction = ImportActionEnum.Replace AndAlso Not FindRow(LibraryDataSet.Tables("Libraries").Rows, "Name", currentImportInfo.OldName) Is Nothing Then
                DeleteLibraryFromDB(currentImportInfo.OldName)
            End If
            Select Case currentImportInfo.ImportAction
                ' ImportAsCopy and Modify read the row stored under OldName. The difference
                ' between them comes later: only Modify prunes database children that are not in
                ' the file.
                Case ImportActionEnum.ImportAsCopy, ImportActionEnum.Modify
                    feedDR = CType(FindRow(LibraryDataSet.Tables("Libraries").Rows, "Name", currentImportInfo.OldName), DataRow)
                ' Copy looks the row up by NewName, so the dataset must already hold the row under
                ' its new name.
                Case ImportActionEnum.Copy
                    feedDR = CType(FindRow(LibraryDataSet.Tables("Libraries").Rows, "Name", currentImportInfo.NewName), DataRow)
                ' Rename changes the dataset row's Name to NewName before the import.
                ' ImportRowFromTransport then looks up and writes the new name in the database.
                ' For example, OldName "A" and NewName "B" update a database library "B" if one
                ' exists, and otherwise insert "B".
                Case ImportActionEnum.Rename
                    feedDR = CType(FindRow(LibraryDataSet.Tables("Libraries").Rows, "Name", currentImportInfo.OldName), DataRow)
                    If Not feedDR Is Nothing Then
                        feedDR("Name") = currentImportInfo.NewName
                    End If
                Case ImportActionEnum.Replace
                    feedDR = CType(FindRow(LibraryDataSet.Tables("Libraries").Rows, "Name", currentImportInfo.OldName), DataRow)
                Case Else
                    MsgBox("Unrecognized import action TransportBase.vb::ImportLibraries()", MsgBoxStyle.Exclamation, "ERROR")
            End Select
            ' Only a row that was found is imported. For an entry whose name is not in the
            ' dataset, a message is shown and the loop goes on to the next entry.
            If Not feedDR Is Nothing Then
                ImportRowFromTransport(feedDR)
            Else
                MsgBox(String.Format("TransportBase.vb::ImportLibraries, Library {0} not found in DataSet", currentImportInfo.OldName & currentImportInfo.NewName), MsgBoxStyle.Exclamation, "ERROR")
            End If
        Next
        RaiseEventRestoreComplete(Me)
    End Sub
    Public Sub ImportInspection(ByVal impInfo As ImportInfo)
        Dim a() As ImportInfo = {impInfo}
        ImportInspections(a)
    End Sub
    ''' <summary>
    ''' Follows the same steps as ImportLibraries, but on InspectionDataSet and the Inspections
    ''' table.
    ''' </summary>
    Public Sub ImportInspections(ByVal inspImportInfo() As ImportInfo)

        If InspectionDataSet.Tables("Inspections").Rows.Count = 0 Then
            MsgBox("Inspections do not exist.  Did you forget to Load the TransportDataSet ?", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        StartRestore(InspectionDataSet)

        Dim feedDR As DataRow = Nothing
        For i As Integer = 0 To inspImportInfo.Length - 1
            currentImportInfo = inspImportInfo(i)
            Select Case currentImportInfo.ImportAction
                Case ImportActionEnum.ImportAsCopy, ImportActionEnum.Modify
                    feedDR = CType(FindRow(InspectionDataSet.Tables("Inspections").Rows, "Name", currentImportInfo.OldName), DataRow)
                Case ImportActionEnum.Copy
                    feedDR = CType(FindRow(InspectionDataSet.Tables("Inspections").Rows, "Name", currentImportInfo.NewName), DataRow)
                Case ImportActionEnum.Rename
                    feedDR = CType(FindRow(InspectionDataSet.Tables("Inspections").Rows, "Name", currentImportInfo.OldName), DataRow)
                    If Not feedDR Is Nothing Then
                        feedDR("Name") = currentImportInfo.NewName
                    End If
                ' No database delete precedes Replace here, so Replace updates the matching rows
                ' and inserts the rest, with no pruning.
                Case ImportActionEnum.Replace
                    feedDR = CType(FindRow(InspectionDataSet.Tables("Inspections").Rows, "Name", currentImportInfo.OldName), DataRow)
                Case Else
                    MsgBox("Unrecognized import action TransportBase.vb::ImportInspections()", MsgBoxStyle.Exclamation, "ERROR")
            End Select
            If Not feedDR Is Nothing Then
                ImportRowFromTransport(feedDR)
            Else
                MsgBox(String.Format("TransportBase.vb::ImportInspections, Inspection {0} not found in DataSet", currentImportInfo.OldName & currentImportInfo.NewName), MsgBoxStyle.Exclamation, "ERROR")
            End If
        Next
        RaiseEventRestoreComplete(Me)
    End Sub
    ''' <summary>
    ''' Restores the system tables from SystemDataSet one table at a time. Each row is imported with
    ''' its children, and under Modify, database rows that the file does not hold are removed.
    ''' </summary>
    Public Sub ImportSystemTypes(ByVal impInfo As ImportInfo)
        Dim rc As Object
        Dim rowColl As ArrayList
        Dim tblName As String
        Dim sysTypesDR As DataRow

        StartRestore(SystemDataSet)
        currentImportInfo = impInfo

        rowColl = New ArrayList
        For Each tblName In SystemTables
            ' LookupValues is not imported as a top-level table. MySchema lists it as the child of
            ' LookupTypes, so each value arrives through the recursion under its lookup type.
            If Not tblName.Equals("LookupValues") Then
                rowColl.Clear()
                ' An empty table only shows a warning. The loop still runs, finding no rows, and
                ' the pruning step below is skipped for that table.
                If SystemDataSet.Tables(tblName).Rows.Count = 0 Then
                    MsgBox(String.Format("Backup file does not contain {0}.  {1} not restored.", tblName, tblName), MsgBoxStyle.Exclamation)
                End If
                For Each sysTypesDR In SystemDataSet.Tables(tblName).Rows
                    ' The returned key is the database ID, or the Key value for LookupTypes.
                    ' Collecting them gives SyncDeletedItems the list of rows to keep.
                    rc = ImportRowFromTransport(sysTypesDR)
                    If Not rc Is Nothing Then
                        rowColl.Add(rc)
                    End If
                Next
                ' Modify removes database rows of this table that the file does not hold. A
                ' table that the file leaves empty is skipped here.
                If currentImportInfo.ImportAction = ImportActionEnum.Modify AndAlso SystemDataSet.Tables(tblName).Rows.Count > 0 Then
                    SyncDeletedItems(tblName, rowColl, Nothing)
                End If
            End If
        Next
        RaiseEventRestoreComplete(Me)
    End Sub
    ''' <summary>
    ''' Imports every InspectionHistory row. Rows are matched to database records through the
    ''' derived FindHistoryID, and no pruning is done.
    ''' </summary>
    Public Sub ImportHistory(ByVal impInfo As ImportInfo)

        If HistoryDataSet.Tables("InspectionHistory").Rows.Count = 0 Then
            MsgBox(String.Format("No Inspection History to restore.  Did you forget to Load the HistoryDataSet?"), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        StartRestore(HistoryDataSet)
        currentImportInfo = impInfo
        Dim dr As DataRow

        For Each dr In HistoryDataSet.Tables("InspectionHistory").Rows
            ImportRowFromTransport(dr)
        Next

        RaiseEventRestoreComplete(Me)

    End Sub
#End Region


    ''' <summary>
    ''' Linear scan that returns the first row whose column value Equals the given value, or
    ''' Nothing. A DBNull cell never matches a string name.
    ''' </summary>
    Private Function FindRow(ByRef rows As DataRowCollection, ByVal columnName As String, ByVal value As Object) As Object
        Dim dr2 As DataRow
        For Each dr2 In rows
            If dr2(columnName).Equals(value) Then
                Return dr2
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Finds the database key for one transport row, updates the database record if found or
    ''' inserts it if not, then imports the row's children. Returns the database key, or Nothing
    ''' when both the lookup and the insert fail.
    ''' </summary>
    Private Function ImportRowFromTransport(ByVal dr As DataRow) As Object
        Dim id As Object = Nothing
        Dim tableName As String = dr.Table.TableName
        Select Case tableName
            Case "NarrativeTypes"
                id = FindID(tableName, "Name", dr("Name").ToString)
            Case "LookupTypes"
                ' LookupTypes are identified by their string Key, not by a numeric ID. The lookup
                ' only checks that the key exists, and the key itself becomes the ID passed on to
                ' its LookupValues children.
                Dim kpArray(0) As KeyPair
                kpArray(0).Key = "Key" : kpArray(0).Value = dr("Key").ToString
                If FindRecord(tableName, kpArray) Then
                    id = dr("Key")
                End If
            Case "CompanyInfo"
                id = FindID(tableName, "CompanyName", dr("CompanyName").ToString)
            Case "InspectionHistory"
                id = FindHistoryID(dr)
            Case "Contacts"
                ' Contacts are matched on both Name and Company, so two contacts with the same
                ' name at different companies stay separate.
                id = FindID(tableName, "Name", dr("Name").ToString, "Company", dr("Company").ToString)
            Case Else
                id = FindID(tableName, "Name", dr("Name").ToString)
        End Select
        If Not id Is Nothing Then
            UpdateRecordFromTransport(tableName, id, dr)
        Else
            id = InsertRecordFromTransport(tableName, dr)
        End If
        If Not id Is Nothing Then
            ' Child rows in the file point at the parent's transport primary key, but they must be
            ' written under the parent's database ID. For example, a library with ID 3 in the file
            ' that is inserted as 41 has its Parent_ID=3 sections imported with parent 41.
            ImportChildrenFromTransport(GetChildTableNames(tableName), id, dr(dr.Table.PrimaryKey(0).ColumnName))
        Else
            MsgBox("Failed to import table: " + tableName)
        End If
        Return id
    End Function
    ''' <summary>
    ''' Recursive import of one level of children. For each child table of a parent, it imports the
    ''' transport rows whose parent column equals parentTransportID, recurses into their own
    ''' children, and under Modify deletes the database children of parentID that were not imported.
    ''' </summary>
    Private Sub ImportChildrenFromTransport(ByVal childTableNames() As String, ByVal parentID As Object, ByVal parentTransportID As Object)
        ' Tables with no children return here, before the ImportType check. This is why history
        ' and leaf tables import with any import type.
        If childTableNames Is Nothing Then
            Exit Sub
        End If
        Dim IDsImported As New ArrayList
        Dim tableCollection As DataTableCollection
        For Each currentChildTableName As String In childTableNames
            ' GetChildTableNames never returns empty entries, so this only guards against a list
            ' built elsewhere.
            If currentChildTableName.Length = 0 Then
                Exit For
            Else
                ' The dataset is chosen again for each child table, from the shared import type.
                ' The children of a system lookup type are therefore read from SystemDataSet only
                ' when ImportType is SystemTypes.
                Select Case currentImportInfo.ImportType
                    Case ImportTypeEnum.Library
                        tableCollection = LibraryDataSet.Tables
                    Case ImportTypeEnum.Inspection
                        tableCollection = InspectionDataSet.Tables
                    Case ImportTypeEnum.SystemTypes
                        tableCollection = SystemDataSet.Tables
                    Case Else
                        MsgBox("Unrecognized import type")
                        Exit Sub
                End Select
                Dim newID As Object
                Dim currentDR As DataRow
                ' Holds the database IDs kept for this child table under this one parent. It is
                ' reset for each table so that pruning only considers that table's rows.
                IDsImported.Clear()
                ' When the dataset has no rows for this table, it is skipped completely, pruning
                ' included. A Modify import of a file with no rows of a kind leaves those database
                ' rows in place.
                If tableCollection(currentChildTableName).Rows.Count > 0 Then
                    Dim parentInfo As TableFieldInfo = GetParentInfo(currentChildTableName)
                    For Each currentDR In tableCollection(currentChildTableName).Rows()
                        ' Matching uses Equals on boxed values, so the dataset's parent column and
                        ' primary key must have the same type. For example, two Int32 values of 3
                        ' match, but an Int32 and an Int64 do not.
                        If currentDR(parentInfo.FieldName).Equals(parentTransportID) Then
                            ' An inspection's invoice is not found by name. FindInvoiceID is given
                            ' the inspection's database ID and looks up the invoice through the
                            ' inspection record.
                            If currentChildTableName.Equals("Invoices") Then
                                newID = FindInvoiceID(CInt(parentID))
                            Else
                                newID = FindID(currentChildTableName, parentInfo.FieldName, parentID, currentDR)
                            End If
                            If Not newID Is Nothing Then
                                UpdateRecordFromTransport(currentChildTableName, newID, currentDR, parentID)
                            Else
                                newID = InsertRecordFromTransport(currentChildTableName, currentDR, parentID)
                            End If
                            ' The ID is recorded even when it is Nothing, so that a failed insert
                            ' still takes a place in the keep-list handed to SyncDeletedItems.
                            IDsImported.Add(newID)
                            If Not newID Is Nothing Then
                                ' Grandchildren are matched on this row's "ID" column, so every
                                ' non-top-level table needs an ID column in the dataset.
                                ImportChildrenFromTransport(GetChildTableNames(currentChildTableName), newID, currentDR("ID"))
                            End If
                        End If
                    Next
                    If currentImportInfo.ImportAction = ImportActionEnum.Modify Then
                        SyncDeletedItems(currentChildTableName, IDsImported, parentID)
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sends an insert to the derived method for the table and returns the new database key.
    ''' parentID defaults to -1 for top-level tables, which take no parent.
    ''' </summary>
    Private Function InsertRecordFromTransport(ByVal tableName As String, ByVal row As DataRow, Optional ByVal parentID As Object = -1) As Object
        Dim id As Object = Nothing
        Select Case tableName
            Case "Libraries"
                id = Libraries_InsertFromTransport(row)
            Case "LibrarySections"
                id = LibrarySections_InsertFromTransport(row, CInt(parentID))
            Case "LibraryCategories"
                id = LibraryCategories_InsertFromTransport(row, CInt(parentID))
            Case "LibraryComponents"
                id = LibraryComponents_InsertFromTransport(row, CInt(parentID))
            Case "LibraryNarratives"
                id = LibraryNarratives_InsertFromTransport(row, CInt(parentID))
            Case "LibraryNarrativePictures"
                id = LibraryNarrativePictures_InsertFromTransport(row, CInt(parentID))
            Case "LibraryDocuments"
                id = LibraryDocuments_InsertFromTransport(row, CInt(parentID))
            Case "LibraryGeneralComments"
                id = LibraryGeneralComments_InsertFromTransport(row, CInt(parentID))
            Case "Inspections"
                id = Inspections_InsertFromTransport(row)
            Case "InspectionSections"
                id = InspectionSections_InsertFromTransport(row, CInt(parentID))
            Case "InspectionCategories"
                id = InspectionCategories_InsertFromTransport(row, CInt(parentID))
            Case "InspectionComponents"
                id = InspectionComponents_InsertFromTransport(row, CInt(parentID))
            Case "InspectionNarratives"
                id = InspectionNarratives_InsertFromTransport(row, CInt(parentID))
            Case "InspectionNarrativePictures"
                id = InspectionNarrativePictures_InsertFromTransport(row, CInt(parentID))
            Case "InspectionDocuments"
                id = InspectionDocuments_InsertFromTransport(row, CInt(parentID))
            Case "InspectionContacts"
                id = InspectionContacts_InsertFromTransport(row, CInt(parentID))
            Case "InspectionGeneralComments"
                id = InspectionGeneralComments_InsertFromTransport(row, CInt(parentID))
            Case "Invoices"
                ' The default -1 stands for no parent, and then the invoice is inserted with a
                ' null parent. Any other value is passed as a nullable Integer.
                If parentID <> -1 Then
                    id = Invoices_InsertFromTransport(row, CType(parentID, Integer?))
                Else
                    id = Invoices_InsertFromTransport(row, Nothing)
                End If
            Case "InvoiceLineItems"
                id = InvoiceLineItems_InsertFromTransport(row, CInt(parentID))
            Case "NarrativeTypes"
                id = NarrativeTypes_InsertFromTransport(row)
            Case "LookupTypes"
                id = LookupTypes_InsertFromTransport(row)
            Case "LookupValues"
                ' The parent of a lookup value is its type's string Key, so it is passed as an
                ' Object without CInt.
                id = LookupValues_InsertFromTransport(row, parentID)
            Case "CompanyInfo"
                id = CompanyInfo_InsertFromTransport(row)
            Case "Contacts"
                id = Contacts_InsertFromTransport(row)
            Case "InspectionHistory"
                id = InspectionHistory_InsertFromTransport(row)
            Case Else
                MsgBox("InsertRecordFromTransport unrecognized table: " + tableName)
        End Select
        Return id
    End Function
    ''' <summary>
    ''' Sends an update to the derived method for the table, with the existing database key and, for
    ''' child tables, the database ID of the parent.
    ''' </summary>
    Private Sub UpdateRecordFromTransport(ByVal tableName As String, ByVal myID As Object, ByVal row As DataRow, Optional ByVal parentID As Object = -1)
        Select Case tableName
            Case "Libraries"
                Libraries_UpdateFromTransport(CInt(myID), row)
            Case "LibrarySections"
                LibrarySections_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "LibraryCategories"
                LibraryCategories_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "LibraryComponents"
                LibraryComponents_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "LibraryNarratives"
                LibraryNarratives_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "LibraryNarrativePictures"
                LibraryNarrativePictures_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "LibraryDocuments"
                LibraryDocuments_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "LibraryGeneralComments"
                LibraryGeneralComments_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "Inspections"
                Inspections_UpdateFromTransport(CInt(myID), row)
            Case "InspectionSections"
                InspectionSections_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "InspectionCategories"
                InspectionCategories_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "InspectionComponents"
                InspectionComponents_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "InspectionNarratives"
                InspectionNarratives_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "InspectionNarrativePictures"
                InspectionNarrativePictures_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "InspectionDocuments"
                InspectionDocuments_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "InspectionContacts"
                InspectionContacts_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "InspectionGeneralComments"
                InspectionGeneralComments_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "Invoices"
                If parentID <> -1 Then
                    Invoices_UpdateFromTransport(CInt(myID), row, CType(parentID, Integer?))
                Else
                    Invoices_UpdateFromTransport(CInt(myID), row, Nothing)
                End If
            Case "InvoiceLineItems"
                InvoiceLineItems_UpdateFromTransport(CInt(myID), row, CInt(parentID))
            Case "NarrativeTypes"
                NarrativeTypes_UpdateFromTransport(CInt(myID), row)
            Case "LookupTypes"
                ' The existing key is the Key value inside the row itself, so no ID is passed for
                ' LookupTypes.
                LookupTypes_UpdateFromTransport(row)
            Case "LookupValues"
                LookupValues_UpdateFromTransport(CInt(myID), row, parentID)
            Case "CompanyInfo"
                CompanyInfo_UpdateFromTransport(CInt(myID), row)
            Case "Contacts"
                Contacts_UpdateFromTransport(CInt(myID), row)
            Case "InspectionHistory"
                InspectionHistory_UpdateFromTransport(CInt(myID), row)
            Case Else
                MsgBox("UpdateRecordFromTransport unrecognized table: " + tableName)
        End Select
    End Sub

#Region "File i/o"
    ''' <summary>
    ''' Stamps a fresh Version row into the dataset, then writes it to XML. Any failure is shown in
    ''' a message box and is not rethrown, so callers cannot tell whether the file was written.
    ''' </summary>
    Private Sub WriteXmlFile(ByRef ds As DataSet, ByVal xmlFullFileName As String)
        Try
            LoadVersionTable(ds)
            ds.WriteXml(xmlFullFileName)
        Catch ex As Exception
            MsgBox("Failed to write file " & xmlFullFileName & vbCrLf & "Error: " + ex.Message, MsgBoxStyle.Exclamation, "Error Writing File")
        End Try
    End Sub
    ''' <summary>
    ''' Clearing first makes the read replace the dataset's content instead of merging it with
    ''' earlier rows. A failed read is reported by message, and the dataset may be left empty or
    ''' only partly filled.
    ''' </summary>
    Private Sub ReadXmlFile(ByRef ds As DataSet, ByVal xmlFullFileName As String)
        Try
            With ds
                .Clear()
                .ReadXml(xmlFullFileName)
            End With
        Catch ex As Exception
            MsgBox("Failed to read file " & xmlFullFileName & vbCrLf & "Error: " + ex.Message, MsgBoxStyle.Exclamation, "Error Reading File")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the Version table's content with one row. That row's only value is the XML of a
    ''' VirtualFieldManager holding the version fields, a sortable weight, a display string and the
    ''' time of the backup.
    ''' </summary>
    Private Sub LoadVersionTable(ByRef ds As DataSet)
        Dim vfm As New BriroZo.DAL.VirtualColumns.VirtualFieldManager
        Dim al As New ArrayList
        With ds
            .Tables("Version").Clear()
            With vfm
                .ClearAllFields()
                .Field("Major") = 1
                .Field("Minor") = 0
                .Field("Build") = 0
                .Field("Revision") = 0
                .Field("Weight") = CInt(.Field("Major")) * 10000000 + CInt(.Field("Minor")) * 100000 + _
                                    CInt(.Field("Build")) * 1000 + CInt(.Field("Revision"))
                .Field("Display") = String.Format("{0}.{1}.{2}.{3}", _
                                                                          CInt(.Field("Major")).ToString, _
                                                                          CInt(.Field("Minor")).ToString, _
                                                                          CInt(.Field("Build")).ToString, _
                                                                          CInt(.Field("Revision")).ToString)
                .Field("VersionDate") = New DateTime(2007, 10, 4)
                ' Taken at the moment of each save, so every written file records when it was
                ' made.
                .Field("BackupDate") = Date.Now
            End With
            al.Add(vfm.XML)
            ' With acceptChanges True, the row is added as unchanged. The array has one element,
            ' so only the first column of the Version table is filled.
            .Tables("Version").LoadDataRow(al.ToArray, True)
        End With

    End Sub
#End Region

#Region "Get Transport Object Names"
    Function GetLibraryNames() As String()
        Return GetTransportNames(LibraryDataSet, "Libraries")
    End Function
    Function GetInspectionNames() As String()
        Return GetTransportNames(InspectionDataSet, "Inspections")
    End Function
    ''' <summary>
    ''' Returns the Name of each row in the table, in row order. An empty table gives an empty
    ''' array.
    ''' </summary>
    Private Function GetTransportNames(ByRef ds As DataSet, ByVal tableName As String) As String()
        Dim al As New ArrayList
        Dim dr As DataRow
        For Each dr In ds.Tables(tableName).Rows()
            al.Add(dr("Name").ToString)
        Next
        Return CType(al.ToArray(GetType(String)), String())
    End Function
    ''' <summary>
    ''' System types are always offered as a single item named "SystemTypes", whatever the dataset
    ''' holds.
    ''' </summary>
    Function GetSystemTypeNames() As String()
        Dim snArray As New ArrayList
        snArray.Add("SystemTypes")
        Return CType(snArray.ToArray(GetType(String)), String())
    End Function
    ''' <summary>
    ''' Returns "InspectionHistory" as the only name when history rows are loaded, and an empty
    ''' array otherwise.
    ''' </summary>
    Function GetHistoryNames() As String()
        Dim histList As New ArrayList
        If HistoryDataSet.Tables("InspectionHistory").Rows.Count > 0 Then
            histList.Add("InspectionHistory")
        End If
        Return CType(histList.ToArray(GetType(String)), String())
    End Function
#End Region

    '
    '   Database Schema
    '       This structure is necessary because it is not possible to walk the schema of the SQL CE db via System.Data.SqlServerCE.
    '       At the application level, the transport dataset has the exact same structure as the database
    '       so the TransportBase class is designed to go back and forth between the database and the dataset
    '       but Data travels in and out of the database as DataRows
    '
    Private Const k_TableNameIndex As Integer = 0
    ''' <summary>
    ''' Column indexes into MySchema. Every column from k_ChildTableNameIndex to the end of the row
    ''' holds a child table name or "".
    ''' </summary>
    Private Const k_ParentIDFieldNameIndex As Integer = 1
    Private Const k_ParentIDTableNameIndex As Integer = 2
    Private Const k_ChildTableNameIndex As Integer = 3
    ''' <summary>
    ''' One row per table: its name, the foreign-key column that points to its parent, the parent
    ''' table, then up to five child tables, padded with "". Lookups take the first row whose name
    ''' matches, so the second CompanyInfo row is never reached. Import recursion follows the child
    ''' columns, so a table missing here is never imported as a child.
    ''' </summary>
    Private MySchema(,) As String = { _
    {"Libraries", "", "", "LibrarySections", "LibraryDocuments", "LibraryGeneralComments", "", ""}, _
  {"LibrarySections", "Parent_ID", "Libraries", "LibraryCategories", "", "", "", ""}, _
  {"LibraryCategories", "Parent_ID", "LibrarySections", "LibraryComponents", "", "", "", ""}, _
  {"LibraryComponents", "Parent_ID", "LibraryCategories", "LibraryNarratives", "", "", "", ""}, _
  {"LibraryNarratives", "Parent_ID", "LibraryComponents", "LibraryNarrativePictures", "", "", "", ""}, _
  {"LibraryNarrativePictures", "Parent_ID", "LibraryNarratives", "", "", "", "", ""}, _
  {"LibraryDocuments", "Parent_ID", "Libraries", "", "", "", "", ""}, _
  {"LibraryGeneralComments", "Parent_ID", "Libraries", "", "", "", "", ""}, _
  {"Inspections", "", "", "InspectionSections", "InspectionDocuments", "InspectionContacts", "InspectionGeneralComments", "Invoices"}, _
  {"InspectionSections", "Parent_ID", "Inspections", "InspectionCategories", "", "", "", ""}, _
  {"InspectionCategories", "Parent_ID", "InspectionSections", "InspectionComponents", "", "", "", ""}, _
  {"InspectionComponents", "Parent_ID", "InspectionCategories", "InspectionNarratives", "", "", "", ""}, _
  {"InspectionNarratives", "Parent_ID", "InspectionComponents", "InspectionNarrativePictures", "", "", "", ""}, _
  {"InspectionNarrativePictures", "Parent_ID", "InspectionNarratives", "", "", "", "", ""}, _
  {"InspectionDocuments", "Parent_ID", "Inspections", "", "", "", "", ""}, _
  {"InspectionContacts", "Inspection_ID", "Inspections", "", "", "", "", ""}, _
  {"InspectionGeneralComments", "Parent_ID", "Inspections", "", "", "", "", ""}, _
  {"Invoices", "Inspection_ID", "Inspections", "InvoiceLineItems", "", "", "", ""}, _
  {"InvoiceLineItems", "Invoice_ID", "Invoices", "", "", "", "", ""}, _
  {"NarrativeTypes", "", "", "", "", "", "", ""}, _
  {"CompanyInfo", "", "", "", "", "", "", ""}, _
  {"Contacts", "", "", "ContactCategories", "", "", "", ""}, _
  {"ContactCategories", "Contact_ID", "Contacts", "", "", "", "", ""}, _
  {"LookupTypes", "", "", "LookupValues", "", "", "", ""}, _
  {"LookupValues", "LookupType_Key", "LookupTypes", "", "", "", "", ""}, _
  {"Inspectors", "", "", "", "", "", "", ""}, _
  {"InspectionHistory", "", "", "", "", "", "", ""}, _
  {"CompanyInfo", "", "", "", "", "", "", ""}}

    ''' <summary>
    ''' Collects the non-empty child names from the first MySchema row for the table. For
    ''' "Inspections" the result is five names, with the buffer trimmed to indexes 0 to 4. A table
    ''' with no children, or one not in the schema, gives Nothing.
    ''' </summary>
    Private Function GetChildTableNames(ByVal tableName As String) As String()
        ' Ten slots is more than the five child columns a schema row has, so cnt cannot go past
        ' the buffer.
        Dim childList() As String = {"", "", "", "", "", "", "", "", "", ""}
        Dim cnt As Integer = 0
        For i As Integer = MySchema.GetLowerBound(0) To MySchema.GetUpperBound(0)
            If MySchema(i, k_TableNameIndex).Equals(tableName) Then
                For cdx As Integer = k_ChildTableNameIndex To MySchema.GetUpperBound(1)
                    If MySchema(i, cdx).Length > 0 Then
                        childList(cnt) = MySchema(i, cdx)
                        cnt += 1
                    End If
                Next
                Exit For
            End If
        Next
        If cnt > 0 Then
            ReDim Preserve childList(cnt - 1)
        Else
            childList = Nothing
        End If
        Return childList
    End Function
    ''' <summary>
    ''' Returns the parent column and parent table from the table's first MySchema row. A top-level
    ''' table gets two empty strings, and a name not in the schema gets a TableFieldInfo whose
    ''' fields are both Nothing.
    ''' </summary>
    Protected Function GetParentInfo(ByVal tableName As String) As TableFieldInfo
        Dim parentInfo As TableFieldInfo

        For i As Integer = MySchema.GetLowerBound(0) To MySchema.GetUpperBound(0)
            If MySchema(i, k_TableNameIndex).Equals(tableName) Then
                parentInfo.FieldName = MySchema(i, k_ParentIDFieldNameIndex)
                parentInfo.TableName = MySchema(i, k_ParentIDTableNameIndex)
                Return parentInfo
            End If
        Next
    End Function
    ''' <summary>
    ''' Searches a schema table whose rows carry ColumnName and ColumnOrdinal, and returns the
    ''' ordinal of the named column, or -1 when no row matches.
    ''' </summary>
    Protected Function GetColumnOrdinal(ByRef schemaDataTable As DataTable, ByVal columnName As String) As Integer
        Dim dr As DataRow
        For Each dr In schemaDataTable.Rows
            If dr("ColumnName").Equals(columnName) Then
                Return CInt(dr("ColumnOrdinal"))
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Doubles each single quote so that a value can sit inside a '...' SQL literal. For example,
    ''' it's becomes it''s.
    ''' </summary>
    Protected Function Escape(ByVal input As String) As String
        Return input.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Maps a CLR type's full name to the matching SqlDbType. An unlisted type shows a message and
    ''' returns the enum's default value.
    ''' </summary>
    Private Function GetSqlDbType(ByVal sysType As System.Type) As SqlDbType
        Select Case sysType.FullName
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
            Case "System.Byte[]"
                Return SqlDbType.VarBinary
            Case "System.Byte"
                Return SqlDbType.TinyInt
            Case Else
                MsgBox("TransportDesktop.vb GetSqlDbType() unrecognized type " & sysType.FullName)
        End Select
    End Function

#Region "Build SQL Commands"
    ''' <summary>
    ''' Builds the query that reads the Invoice_ID column of one inspection. The command text is set
    ''' here and run by the caller.
    ''' </summary>
    Protected Sub BuildSQL_SelectInvoiceID(ByRef myCmd As DbCommand, ByVal parentID As Integer)
        myCmd.CommandText = String.Format("SELECT Invoice_ID FROM Inspections WHERE ID={0}", parentID.ToString)
        myCmd.CommandType = CommandType.Text
    End Sub
    ''' <summary>
    ''' Builds SELECT ID FROM table WHERE field1='value1', adding AND field2='value2' when a second
    ''' field is given. Contacts "A'B" at company "C" becomes ... WHERE Name='A''B' AND Company='C'.
    ''' </summary>
    Protected Sub BuildSQL_SelectID_1(ByRef myCmd As DbCommand, _
                                        ByVal tableName As String, _
                                        ByVal searchField1 As String, ByVal value1 As String, _
                                        Optional ByVal searchField2 As String = Nothing, _
                                        Optional ByVal value2 As String = Nothing)
        myCmd.CommandText = String.Format("SELECT ID FROM {0} WHERE {1}='{2}'", tableName, searchField1, Escape(value1))
        If Not searchField2 Is Nothing Then
            myCmd.CommandText &= String.Format(" AND {0}='{1}'", searchField2, Escape(value2))
        End If
        myCmd.CommandType = CommandType.Text
    End Sub
    ''' <summary>
    ''' Builds the lookup for a child row: it matches the parent column and then the column or
    ''' columns that identify the row among its siblings. Two children of the same parent with the
    ''' same identifying value therefore resolve to the same database row.
    ''' </summary>
    Protected Sub BuildSQL_SelectID_2(ByRef myCmd As DbCommand, ByVal tableName As String, ByVal parentFieldName As String, ByVal parentID As Object, ByVal dr As DataRow)
        Dim nameField1 As String = Nothing
        Dim nameField2 As String = Nothing

        ' Narratives and comments are told apart by Summary, pictures by Caption, contacts by
        ' ContactType, lookup values by Value, and invoice lines by Description plus Cost. All
        ' other tables use Name.
        Select Case tableName
            Case "LibraryNarratives"
                nameField1 = "Summary"
            Case "LibraryNarrativePictures"
                nameField1 = "Caption"
            Case "InspectionNarratives"
                nameField1 = "Summary"
            Case "InspectionNarrativePictures"
                nameField1 = "Caption"
            Case "LibraryGeneralComments"
                nameField1 = "Summary"
            Case "InspectionContacts"
                nameField1 = "ContactType"
            Case "InspectionGeneralComments"
                nameField1 = "Summary"
            Case "InvoiceLineItems"
                nameField1 = "Description"
                nameField2 = "Cost"
            Case "LookupValues"
                nameField1 = "Value"
            Case Else
                nameField1 = "Name"
        End Select

        ' The parent ID is quoted like text, so for parent 7 under InvoiceLineItems the query
        ' reads WHERE Invoice_ID='7' AND Description='...' AND Cost='...'.
        myCmd.CommandText = String.Format("SELECT ID FROM {0} WHERE {1}='{2}'", tableName, parentFieldName, Escape(parentID.ToString))
        ' The Select Case above always sets nameField1, so this condition holds on every path.
        If Not nameField1 Is Nothing Then
            myCmd.CommandText &= String.Format(" AND {0}='{1}'", nameField1, Escape(dr(nameField1).ToString))
        End If
        If Not nameField2 Is Nothing Then
            myCmd.CommandText &= String.Format(" AND {0}='{1}'", nameField2, Escape(dr(nameField2).ToString))
        End If
        myCmd.CommandType = CommandType.Text
    End Sub
    ''' <summary>
    ''' Builds SELECT field FROM table WHERE ID=n for one column of one row, as used when
    ''' ClearLibrary and ClearInspection turn an ID into a name.
    ''' </summary>
    Protected Sub BuildSQL_SelectFieldByID(ByRef myCmd As DbCommand, ByVal tableName As String, ByVal fieldName As String, ByVal ID As Integer)
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = String.Format("SELECT {0} FROM {1} WHERE ID={2}", fieldName, tableName, ID.ToString)
    End Sub
    ''' <summary>
    ''' Finds a top-level record by one or two text columns. Callers treat a Nothing result as no
    ''' match, and then insert instead of updating.
    ''' </summary>
    Protected MustOverride Function FindID(ByVal tableName As String, ByVal searchField1 As String, ByVal value1 As String, Optional ByVal searchField2 As String = Nothing, Optional ByVal value2 As String = Nothing) As Integer?

    ''' <summary>
    ''' Finds a child record under a database parent, with the match columns chosen as in
    ''' BuildSQL_SelectID_2.
    ''' </summary>
    Protected MustOverride Function FindID(ByVal tableName As String, ByVal parentFieldName As String, ByVal parentID As Object, ByVal dr As DataRow) As Integer?

    ''' <summary>
    ''' Given an inspection's database ID, returns the ID of its invoice, or Nothing when it has
    ''' none.
    ''' </summary>
    Protected MustOverride Function FindInvoiceID(ByVal parentID As Integer) As Integer?

    ''' <summary>
    ''' Finds the database record for one history row. This class leaves the matching rule entirely
    ''' to the derived class.
    ''' </summary>
    Protected MustOverride Function FindHistoryID(ByVal dr As DataRow) As Integer?
    ''' <summary>
    ''' Reads one column of one row by ID. ClearLibrary and ClearInspection treat a Nothing result
    ''' as a row that does not exist.
    ''' </summary>
    Protected MustOverride Function FindFieldByID(ByVal tableName As String, ByVal fieldName As String, ByVal ID As Integer) As Object
    ''' <summary>
    ''' Loads one library's rows, with all its child tables, from the database into LibraryDataSet.
    ''' ExportLibraries calls it after removing any same-named row.
    ''' </summary>
    Protected MustOverride Function LoadLibraryTables(ByVal ID As Integer?) As Boolean
    Protected MustOverride Function LoadInspectionTables(ByVal ID As Integer?) As Boolean
    Protected MustOverride Function LoadSystemTypesTables() As Boolean
    Protected MustOverride Function LoadHistoryTables(ByVal histFilterData As MDIPanels.InspectionHistoryBase.HistoryFilterData) As Boolean
    ''' <summary>
    ''' Each Update and Insert pair writes one transport row to its table. The Insert methods return
    ''' the new ID, or Nothing on failure, which stops the recursion below that row.
    ''' </summary>
    Protected MustOverride Sub Libraries_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow)
    Protected MustOverride Function Libraries_InsertFromTransport(ByVal row As DataRow) As Integer?

    Protected MustOverride Sub LibrarySections_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function LibrarySections_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub LibraryCategories_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function LibraryCategories_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub LibraryComponents_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function LibraryComponents_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub LibraryNarratives_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function LibraryNarratives_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub LibraryNarrativePictures_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function LibraryNarrativePictures_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub LibraryDocuments_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function LibraryDocuments_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub LibraryGeneralComments_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function LibraryGeneralComments_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub Inspections_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow)
    Protected MustOverride Function Inspections_InsertFromTransport(ByVal row As DataRow) As Integer?

    Protected MustOverride Sub InspectionSections_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionSections_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub InspectionCategories_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionCategories_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub InspectionComponents_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionComponents_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub InspectionNarratives_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionNarratives_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub InspectionNarrativePictures_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionNarrativePictures_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub InspectionDocuments_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionDocuments_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub InspectionContacts_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionContacts_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub InspectionGeneralComments_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InspectionGeneralComments_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Sub Invoices_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer?)
    Protected MustOverride Function Invoices_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer?) As Integer?

    Protected MustOverride Sub InvoiceLineItems_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal parentID As Integer)
    Protected MustOverride Function InvoiceLineItems_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Integer) As Integer?

    Protected MustOverride Function NarrativeTypes_InsertFromTransport(ByVal row As DataRow) As Integer?
    Protected MustOverride Sub NarrativeTypes_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow)

    ''' <summary>
    ''' LookupTypes is keyed by its string Key. Its insert therefore returns an Object, and its
    ''' update finds the record from the row alone.
    ''' </summary>
    Protected MustOverride Sub LookupTypes_UpdateFromTransport(ByVal row As DataRow)
    Protected MustOverride Function LookupTypes_InsertFromTransport(ByVal row As DataRow) As Object
    Protected MustOverride Sub LookupValues_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow, ByVal desktopParentID As Object)
    Protected MustOverride Function LookupValues_InsertFromTransport(ByVal row As DataRow, ByVal parentID As Object) As Integer?
    Protected MustOverride Function CompanyInfo_InsertFromTransport(ByVal row As DataRow) As Integer?
    Protected MustOverride Sub CompanyInfo_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow)


    Protected MustOverride Sub Contacts_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow)
    Protected MustOverride Function Contacts_InsertFromTransport(ByVal row As DataRow) As Integer?
    ''' <summary>
    ''' Returns whether a row matching every key pair exists. ImportRowFromTransport uses it to
    ''' check a LookupTypes key.
    ''' </summary>
    Protected MustOverride Function FindRecord(ByVal tableName As String, ByVal pk() As KeyPair) As Boolean
    ''' <summary>
    ''' Deletes the database rows of the table under parentID, or in the whole table when parentID
    ''' is Nothing, that are not in IDsImported. Import calls it only for Modify.
    ''' </summary>
    Protected MustOverride Sub SyncDeletedItems(ByVal currentChildTableName As String, ByVal IDsImported As ArrayList, ByVal parentID As Object)
    Protected MustOverride Sub InspectionHistory_UpdateFromTransport(ByVal myID As Integer, ByVal row As DataRow)
    Protected MustOverride Function InspectionHistory_InsertFromTransport(ByVal row As DataRow) As Integer?

#End Region

    ''' <summary>
    ''' Builds SELECT * FROM table with a WHERE over one or two bracketed key columns. The brackets
    ''' allow column names such as Key. With any other number of pairs, no WHERE is added and every
    ''' row is selected.
    ''' </summary>
    Protected Sub BuildSQL_SelectAllMultipleKeys(ByRef myCmd As DbCommand, ByVal tableName As String, ByVal pk() As KeyPair)
        myCmd.CommandText = String.Format("SELECT * FROM {0} ", tableName)
        myCmd.CommandType = CommandType.Text
        Select Case pk.Length
            Case 1
                myCmd.CommandText &= String.Format("WHERE [{0}]='{1}' ", pk(0).Key, Escape(pk(0).Value.ToString))
            Case 2
                myCmd.CommandText &= String.Format("WHERE [{0}]='{1}' AND [{2}]='{3}'", _
                                                        pk(0).Key, Escape(pk(0).Value.ToString), _
                                                        pk(1).Key, Escape(pk(1).Value.ToString))
        End Select
    End Sub
    ''' <summary>
    ''' Joins the values as quoted, escaped literals for an SQL IN list. {3, 9} gives '3', '9' once
    ''' the text is cut at the last comma. Callers pass at least one value.
    ''' </summary>
    Protected Function GetSqlINstring(ByVal inarray() As Object) As String
        Dim retString As String = Nothing
        Dim o As Object
        Dim i As Integer
        For Each o In inarray
            retString &= String.Format("'{0}', ", Escape(o.ToString))
        Next
        i = retString.LastIndexOf(",")
        retString = retString.Substring(0, i)
        Return retString
    End Function
    ''' <summary>
    ''' Takes a command and reader from the caller, so a derived class's SyncDeletedItems can
    ''' delegate here. It first reads the keys present in the database, then deletes those not in
    ''' IDsImported in one statement.
    ''' </summary>
    Protected Sub SyncDeletedItems(ByRef cmd As DbCommand, ByRef rdr As DbDataReader, ByVal tableName As String, ByVal IDsImported As ArrayList, ByVal parentID As Object)
        ' Invoices return here before any query, so an invoice is never pruned, even under Modify.
        If tableName.Equals("Invoices") Then Exit Sub
        Dim c As TableFieldInfo
        Dim IDstoDelete As ArrayList
        Dim id As Object
        c = GetParentInfo(tableName)
        IDstoDelete = New ArrayList
        ' With a parent, only the siblings under that parent are considered. With Nothing, as
        ' ImportSystemTypes passes, the whole table is compared with the rows just imported.
        If Not parentID Is Nothing Then
            cmd.CommandText = String.Format("SELECT * FROM {0} WHERE {1}='{2}'", tableName, c.FieldName, Escape(parentID.ToString))
        Else
            cmd.CommandText = String.Format("SELECT * FROM {0}", tableName)
        End If
        cmd.CommandType = CommandType.Text
        rdr = cmd.ExecuteReader
        While rdr.Read
            ' The keys compared here must have the same type as those in IDsImported. A nullable
            ' Integer boxes to a plain Integer, so an Int32 ID read from the database Equals a
            ' stored ID of the same value.
            Select Case tableName
                Case "LookupTypes"
                    id = rdr("Key")
                Case Else
                    id = rdr("ID")
            End Select
            If Not IDsImported.Contains(id) Then
                IDstoDelete.Add(id)
            End If
        End While
        ' The reader has to be closed before the same command runs the DELETE below.
        If Not rdr Is Nothing Then
            rdr.Close()
        End If
        ' For example, with database children 10, 11 and 12 under parent 5 and imported IDs {10,
        ' 12}, this runs Delete table Where ID IN ('11').
        If IDstoDelete.Count > 0 Then
            Select Case tableName
                Case "LookupTypes"
                    cmd.CommandText = String.Format("Delete {0} Where [Key] IN ({1})", tableName, GetSqlINstring(CType(IDstoDelete.ToArray(GetType(String)), String())))
                Case Else
                    cmd.CommandText = String.Format("Delete {0} Where ID IN ({1})", tableName, GetSqlINstring(CType(IDstoDelete.ToArray(GetType(Object)), Object())))
            End Select
            cmd.CommandType = CommandType.Text
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(String.Format("SyncDeletedItems failed to delete from table {0}", tableName))
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Raised with empty arguments at the end of each Import method that reaches its loop.
    ''' </summary>
    Protected Sub RaiseEventRestoreComplete(ByVal Sender As Object)
        RaiseEvent RestoreComplete(Sender, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Reports one restored item. The Max of 0 is not meant as a total; the total comes from
    ''' RestoreStarted.
    ''' </summary>
    Protected Sub RaiseEventItemRestored(ByVal Sender As Object)
        RaiseEvent ItemRestored(Sender, New RestoreProgressEventArgs(RestoreProgressEventArgs.ProgressState.InProg, 0))
    End Sub
    Private Sub RaiseEventRestoreStarted(ByVal Sender As Object, ByVal maxItems As Integer)
        RaiseEvent RestoreStarted(Sender, New RestoreProgressEventArgs(RestoreProgressEventArgs.ProgressState.Started, maxItems))
    End Sub
    ''' <summary>
    ''' Adds up the rows of every table in the dataset, the Version table included, and raises
    ''' RestoreStarted with that sum. For example, 2 Libraries rows and 10 LibrarySections rows,
    ''' with all other tables empty, give a Max of 12.
    ''' </summary>
    Private Sub StartRestore(ByRef ds As DataSet)
        Dim intMax As Integer
        For Each dt As DataTable In ds.Tables()
            intMax += dt.Rows.Count
        Next
        RaiseEventRestoreStarted(Me, intMax)
    End Sub

End Class
