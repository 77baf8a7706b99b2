' Copies library, inspection, invoice, contact, lookup and company data between the transport
' DataSets and a SQL Server Compact database file by overriding the TransportBase hooks.
' Construction opens the connection, from settings or from a built connection string, and then
' opens one updatable table-direct result set and a blank record for each table. The insert
' overrides reuse those pairs. The update overrides open a one-row result set per call and close
' it when done. The Load*Tables overrides read parents before children, and each level is filtered
' by the IDs read from the level above. On import, a child's parentMobileID must already exist in
' this database, because library-item links and Sort values are looked up through the parent, and
' each new identity is read back with @@IDENTITY straight after the insert.
Imports DorraNex.Common
Imports DorraNex.Common.Transport
Imports System.Data.SqlServerCe
Imports DorraNex.Residential.DAL
Imports DorraNex.Common.History.MDIPanels.InspectionHistoryBase
''' <summary>
''' Every Protected Overrides member fills a hook that TransportBase drives. Apart from those, the
''' only public members are the constructors, Connection and CloseMyDatabase.
''' </summary>
Public Class TransportMobile
    Inherits TransportBase

#Region " Class Level Objects "

    ''' <summary>
    ''' The single connection for this object. OpenMyDatabase sets its connection string and opens
    ''' it during construction, and every command here is created from it: ceCmd, the per-call
    ''' update commands and the load commands.
    ''' </summary>
    Private _mobileConnection As New SqlCeConnection
    ''' <summary>
    ''' Shared command whose CommandText changes from use to use. It first opens all the class-level
    ''' result sets, then serves the scalar lookups inside the insert methods and RecalculateSort,
    ''' so each step that sets its text runs it before the next step rewrites it.
    ''' </summary>
    Private ceCmd As SqlCeCommand

    ''' <summary>
    ''' Each rs/rec pair is an updatable TableDirect result set over one table plus a blank record
    ''' created from it. InitSqlCeObjects opens both once, and the matching _InsertFromTransport
    ''' method fills the record on every call and inserts it through the result set.
    ''' </summary>
    Private rsLibraries As SqlCeResultSet
    Private recLibraries As SqlCeUpdatableRecord
    Private rsLibrarySections As SqlCeResultSet
    Private recLibrarySections As SqlCeUpdatableRecord
    Private rsLibraryCategories As SqlCeResultSet
    Private recLibraryCategories As SqlCeUpdatableRecord
    Private rsLibraryComponents As SqlCeResultSet
    Private recLibraryComponents As SqlCeUpdatableRecord
    Private rsLibraryNarratives As SqlCeResultSet
    Private recLibraryNarratives As SqlCeUpdatableRecord
    Private rsLibraryNarrativePictures As SqlCeResultSet
    Private recLibraryNarrativePictures As SqlCeUpdatableRecord
    Private rsLibraryDocuments As SqlCeResultSet
    Private recLibraryDocuments As SqlCeUpdatableRecord
    Private rsLibraryGeneralComments As SqlCeResultSet
    Private recLibraryGeneralComments As SqlCeUpdatableRecord

    ''' <summary>
    ''' Inspection-side pairs, opened and reused the same way by the inspection, section, category,
    ''' component, narrative, picture, document, contact and general-comment insert methods.
    ''' </summary>
    Private rsInspections As SqlCeResultSet
    Private recInspections As SqlCeUpdatableRecord
    Private rsInspectionSections As SqlCeResultSet
    Private recInspectionSections As SqlCeUpdatableRecord
    Private rsInspectionCategories As SqlCeResultSet
    Private recInspectionCategories As SqlCeUpdatableRecord
    Private rsInspectionComponents As SqlCeResultSet
    Private recInspectionComponents As SqlCeUpdatableRecord
    Private rsInspectionNarratives As SqlCeResultSet
    Private recInspectionNarratives As SqlCeUpdatableRecord
    Private rsInspectionNarrativePictures As SqlCeResultSet
    Private recInspectionNarrativePictures As SqlCeUpdatableRecord
    Private rsInspectionDocuments As SqlCeResultSet
    Private recInspectionDocuments As SqlCeUpdatableRecord
    Private rsInspectionContacts As SqlCeResultSet
    Private recInspectionContacts As SqlCeUpdatableRecord
    Private rsInspectionGeneralComments As SqlCeResultSet
    Private recInspectionGeneralComments As SqlCeUpdatableRecord

    ''' <summary>
    ''' Invoice pairs. rsInvoices/recInvoices back Invoices_InsertFromTransport, which also links
    ''' the new invoice to its inspection, and the line-item pair backs
    ''' InvoiceLineItems_InsertFromTransport.
    ''' </summary>
    Private rsInvoices As SqlCeResultSet
    Private recInvoices As SqlCeUpdatableRecord
    Private rsInvoiceLineItems As SqlCeResultSet
    Private recInvoiceLineItems As SqlCeUpdatableRecord

#End Region

#Region " Construction "

    ''' <summary>
    ''' Uses the connection string from application settings. The base class is built through its
    ''' parameterless constructor, which is called implicitly here.
    ''' </summary>
    Public Sub New()
        OpenMyDatabase()
    End Sub

    ''' <summary>
    ''' Passes the library DataSet to the base class first, so it is already in place when the
    ''' settings database is opened and the result sets are prepared.
    ''' </summary>
    Public Sub New(libDS As TransportLibraryDataSet)
        MyBase.New(libDS)
        OpenMyDatabase()
    End Sub

    ''' <summary>
    ''' Passes the inspection DataSet to the base class first, then opens the settings database and
    ''' prepares the result sets.
    ''' </summary>
    Public Sub New(inspDS As TransportInspectionDataSet)
        MyBase.New(inspDS)
        OpenMyDatabase()
    End Sub

    ''' <summary>
    ''' Opens a specific database file instead of the settings one. When password is Nothing, the
    ''' connection string gets no Password entry.
    ''' </summary>
    Public Sub New(dbFullFileName As String, Optional password As String = Nothing)
        OpenMyDatabase(dbFullFileName, password)
    End Sub

    ''' <summary>
    ''' Library DataSet plus an explicit database file. The base class takes the DataSet before the
    ''' connection is opened.
    ''' </summary>
    Public Sub New(libDS As TransportLibraryDataSet, dbFullFileName As String, Optional password As String = Nothing)
        MyBase.New(libDS)
        OpenMyDatabase(dbFullFileName, password)
    End Sub

    ''' <summary>
    ''' Inspection DataSet plus an explicit database file, in the same order as the library
    ''' overload.
    ''' </summary>
    Public Sub New(inspDS As TransportInspectionDataSet, dbFullFileName As String, Optional password As String = Nothing)
        MyBase.New(inspDS)
        OpenMyDatabase(dbFullFileName, password)
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Exposes the shared connection, so callers can run their own commands on the same open
    ''' database and see what this object has written.
    ''' </summary>
    Public ReadOnly Property Connection As SqlCeConnection
        Get
            Return _mobileConnection
        End Get
    End Property

#End Region

#Region " Public Methods "


    ''' <summary>
    ''' Open the connection to the appropriate SQL server database.
    ''' </summary>
    ''' <param name="dbFullFileName">The database file name to connect to.</param>
    ''' <param name="password">the password to connect to the database.</param>
    Private Sub OpenMyDatabase(Optional dbFullFileName As String = Nothing, Optional password As String = Nothing)

        ' A missing file name selects the default database from My.Settings. Any supplied name
        ' goes through BuildConnectionString, even when password is Nothing.
        If dbFullFileName Is Nothing Then
            Connection.ConnectionString = My.Settings.MainConnectionStringMobile
        Else
            Connection.ConnectionString = BuildConnectionString(dbFullFileName, password)
        End If

        ' An open failure is only reported in a message box, naming the connection string and the
        ' error. No exception leaves this step, and execution carries on into InitSqlCeObjects
        ' either way.
        Try
            Connection.Open()
        Catch ex As Exception
            MsgBox("TransportMobile.vb::OpenMyDatabase open connection failed." & vbNewLine & _
                      "ConnectionString: " & Connection.ConnectionString & vbNewLine & ex.Message)
        End Try

        ' Has to come after Open, because it executes commands on the connection to create the
        ' class-level result sets and records.
        InitSqlCeObjects()

    End Sub

    ''' <summary>
    ''' Joins the file name and the optional password into a SQL Server Compact connection string,
    ''' with both values inside single quotes. For example, data.sdf with no password gives Data
    ''' Source='data.sdf'; Persist Security Info=False; and a password adds a Password entry right
    ''' after the trailing semicolon.
    ''' </summary>
    Private Function BuildConnectionString(dbFileName As String, password As String) As String
        Dim connectionStr As String = String.Format("Data Source='{0}'; Persist Security Info=False;", dbFileName)
        If password IsNot Nothing Then
            connectionStr &= String.Format("Password='{0}'", password)
        End If
        Return connectionStr
    End Function


    ''' <summary>
    ''' Opens one updatable TableDirect result set per table and creates its blank record. With
    ''' TableDirect, CommandText is a table name rather than a query, and the whole table is opened.
    ''' Each record takes its layout from its result set, so the ordinals the insert methods read
    ''' with GetOrdinal follow the table's own column order.
    ''' </summary>
    Private Sub InitSqlCeObjects()
        'setup the connection and command objects.
        ceCmd = Connection.CreateCommand

        'setup result set and record objects for each table being exported.
        'Library Table Objects
        ceCmd.CommandText = "Libraries"
        ceCmd.CommandType = CommandType.TableDirect
        ' The Updatable option is what lets the insert methods call Insert on these sets later.
        ' Each call returns an independent set even though the same command is reused.
        rsLibraries = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        ' CreateRecord returns a record with this table's columns and no values set yet. The
        ' insert method fills it before each Insert.
        recLibraries = rsLibraries.CreateRecord

        ceCmd.CommandText = "LibrarySections"
        ceCmd.CommandType = CommandType.TableDirect
        rsLibrarySections = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recLibrarySections = rsLibrarySections.CreateRecord

        ceCmd.CommandText = "LibraryCategories"
        ceCmd.CommandType = CommandType.TableDirect
        rsLibraryCategories = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recLibraryCategories = rsLibraryCategories.CreateRecord

        ceCmd.CommandText = "LibraryComponents"
        ceCmd.CommandType = CommandType.TableDirect
        rsLibraryComponents = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recLibraryComponents = rsLibraryComponents.CreateRecord

        ceCmd.CommandText = "LibraryNarratives"
        ceCmd.CommandType = CommandType.TableDirect
        rsLibraryNarratives = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recLibraryNarratives = rsLibraryNarratives.CreateRecord

        ceCmd.CommandText = "LibraryNarrativePictures"
        ceCmd.CommandType = CommandType.TableDirect
        rsLibraryNarrativePictures = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recLibraryNarrativePictures = rsLibraryNarrativePictures.CreateRecord

        ceCmd.CommandText = "LibraryDocuments"
        ceCmd.CommandType = CommandType.TableDirect
        rsLibraryDocuments = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recLibraryDocuments = rsLibraryDocuments.CreateRecord

        ceCmd.CommandText = "LibraryGeneralComments"
        ceCmd.CommandType = CommandType.TableDirect
        rsLibraryGeneralComments = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recLibraryGeneralComments = rsLibraryGeneralComments.CreateRecord


        'Inspection Table Objects
        ceCmd.CommandText = "Inspections"
        ' The inspection tables get the same set-plus-record preparation as the library tables
        ' above.
        ceCmd.CommandType = CommandType.TableDirect
        rsInspections = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspections = rsInspections.CreateRecord

        ceCmd.CommandText = "InspectionSections"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionSections = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionSections = rsInspectionSections.CreateRecord

        ceCmd.CommandText = "InspectionCategories"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionCategories = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionCategories = rsInspectionCategories.CreateRecord

        ceCmd.CommandText = "InspectionComponents"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionComponents = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionComponents = rsInspectionComponents.CreateRecord

        ceCmd.CommandText = "InspectionNarratives"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionNarratives = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionNarratives = rsInspectionNarratives.CreateRecord

        ceCmd.CommandText = "InspectionNarrativePictures"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionNarrativePictures = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionNarrativePictures = rsInspectionNarrativePictures.CreateRecord

        ceCmd.CommandText = "InspectionDocuments"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionDocuments = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionDocuments = rsInspectionDocuments.CreateRecord

        ceCmd.CommandText = "InspectionContacts"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionContacts = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionContacts = rsInspectionContacts.CreateRecord

        ceCmd.CommandText = "InspectionGeneralComments"
        ceCmd.CommandType = CommandType.TableDirect
        rsInspectionGeneralComments = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInspectionGeneralComments = rsInspectionGeneralComments.CreateRecord

        ' Invoices and InvoiceLineItems are prepared the same way for the two invoice insert
        ' methods.
        ceCmd.CommandText = "Invoices"
        ceCmd.CommandType = CommandType.TableDirect
        rsInvoices = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInvoices = rsInvoices.CreateRecord

        ceCmd.CommandText = "InvoiceLineItems"
        ceCmd.CommandType = CommandType.TableDirect
        rsInvoiceLineItems = ceCmd.ExecuteResultSet(ResultSetOptions.Updatable)
        recInvoiceLineItems = rsInvoiceLineItems.CreateRecord

    End Sub


    ''' <summary>
    ''' Closes the shared connection that every class-level result set and command here depends on.
    ''' The result-set fields are not closed one by one.
    ''' </summary>
    Public Overrides Sub CloseMyDatabase()

        Connection.Close()

    End Sub

#End Region

#Region " Grab Data from Database "

    ''' <summary>
    ''' load the library tables based on optional parameter ID.  Load only libraries child records.
    ''' </summary>
    ''' <param name="ID">optional library record to load child records.</param>
    Protected Overrides Function LoadLibraryTables(ID As Integer?) As Boolean

        ' One command is reused for every table. rs1 carries the previous level's result set so
        ' the next level can filter on its IDs, and IDString keeps the library IDs for the tables
        ' that hang directly off a library.
        Dim com As SqlCeCommand = Connection.CreateCommand
        Dim rs1 As SqlCeResultSet = Nothing
        Dim IDString As String = String.Empty
        Dim reader As SqlCeDataReader = Nothing

        'load each table
        For Each table As String In LibraryTables
            ' Relies on LibraryTables listing Libraries first and each child after its parent,
            ' because every branch reads IDs from whatever rs1 holds at that moment.
            Select Case table
                Case "Libraries"
                    ' With an ID, only that library is read. Without one, every library is read
                    ' and none of the branches below filter their rows.
                    If ID IsNot Nothing Then
                        com.CommandText = String.Format("Select * from Libraries Where ID={0}", ID)
                    Else
                        com.CommandText = String.Format("Select * from Libraries")
                    End If
                    com.CommandType = CommandType.Text
                    ' Scrollable is required because GetIDString calls ReadFirst, and this set is
                    ' listed twice: once here for IDString and again by the sections branch.
                    rs1 = com.ExecuteResultSet(ResultSetOptions.Scrollable)
                    ' Saves the library IDs for LibraryDocuments and LibraryGeneralComments, which
                    ' filter on libraries rather than on the level just above them. For example,
                    ' libraries 2 and 5 give the list 2,5 followed by a space.
                    IDString = GetIDString(rs1)
                Case "LibrarySections"
                    If ID IsNot Nothing Then
                        ' GetIDString runs before ReplaceResultSet, so the WHERE list comes from
                        ' the library set still held in rs1. Only then is that set closed and
                        ' replaced by the section set, which the categories branch reads next. If
                        ' no library matched, the list is NULL and Parent_ID in (NULL) selects no
                        ' rows.
                        com.CommandText = String.Format("Select * from LibrarySections Where Parent_ID in ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select * from LibrarySections")
                    End If
                    com.CommandType = CommandType.Text
                    ' Each level's set is kept only until the next level has taken its IDs.
                    ' ReplaceResultSet closes the old set, so rs1 never holds more than one set at
                    ' a time.
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "LibraryCategories"
                    If ID IsNot Nothing Then
                        ' Categories are filtered by the section IDs now held in rs1, and the
                        ' section set is then swapped for the category set.
                        com.CommandText = String.Format("Select * from LibraryCategories Where Parent_ID in ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select * from LibraryCategories")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "LibraryComponents"
                    If ID IsNot Nothing Then
                        ' Components are filtered by the category IDs in rs1, and the component
                        ' set then becomes the source for narratives.
                        com.CommandText = String.Format("Select * from LibraryComponents Where Parent_ID in ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select * from LibraryComponents")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "LibraryNarratives"
                    If ID IsNot Nothing Then
                        ' Narratives are filtered by the component IDs, and the narrative set
                        ' takes their place in rs1.
                        com.CommandText = String.Format("Select * from LibraryNarratives Where Parent_ID in ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select * from LibraryNarratives")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "LibraryNarrativePictures"
                    If ID IsNot Nothing Then
                        ' Pictures filter on the narrative IDs. Nothing deeper is read, so the
                        ' narrative set is closed here and rs1 is left empty instead of opening a
                        ' picture set.
                        com.CommandText = String.Format("Select * from LibraryNarrativePictures Where Parent_ID in ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select * from LibraryNarrativePictures")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, Nothing)
                Case "LibraryDocuments"
                    If ID IsNot Nothing Then
                        ' Documents filter on IDString, the saved library IDs, because rs1 has
                        ' already been cleared by the pictures branch.
                        com.CommandText = String.Format("Select * from LibraryDocuments Where Parent_ID in ({0})", IDString)
                    Else
                        com.CommandText = String.Format("Select * from LibraryDocuments")
                    End If
                    com.CommandType = CommandType.Text
                    ' rs1 stays Nothing, so the error path can call ReplaceResultSet without
                    ' closing anything.
                    rs1 = Nothing
                Case "LibraryGeneralComments"
                    If ID IsNot Nothing Then
                        ' General comments also attach to the library itself, so they use the same
                        ' saved library ID list as documents.
                        com.CommandText = String.Format("Select * from LibraryGeneralComments Where Parent_ID in ({0})", IDString)
                    Else
                        com.CommandText = String.Format("Select * from LibraryGeneralComments")
                    End If
                    com.CommandType = CommandType.Text
                    rs1 = Nothing
                Case Else
                    MsgBox("TransportMobile.vb::LoadLibraryTables unrecognized table " & table)
            End Select

            ' The reader built from this branch's command text fills the DataSet table with the
            ' same name. A table name that LibraryDataSet does not contain fails here and goes to
            ' the catch.
            Try
                reader = com.ExecuteReader()
                ' OverwriteChanges makes loaded rows replace any existing rows with matching
                ' primary keys, current and original values alike, so reloading does not leave
                ' pending edits behind.
                LibraryDataSet.Tables(table).Load(reader, LoadOption.OverwriteChanges)
            Catch ex As Exception
                ' On any failure, the open reader and the chained result set are both closed, the
                ' user is told which table failed, and False stops the loop. Tables loaded earlier
                ' stay in the DataSet.
                If reader IsNot Nothing Then
                    reader.Close()
                End If
                MsgBox(String.Format("Library table {0} could not be loaded. {1}", table, ex.Message), MsgBoxStyle.Exclamation, "Error exporting Library")
                ReplaceResultSet(rs1, Nothing)
                Return False
            End Try
        Next

        ' Reached only when every table in LibraryTables has loaded.
        Return True

    End Function

    ''' <summary>
    ''' loads the inspection tables into the dataset.  If optional ID is supplied,
    ''' populates the inspection and children for that ID only.
    ''' </summary>
    ''' <param name="ID">an optional inspection ID if passed in, populates that inspection only.</param>
    Protected Overrides Function LoadInspectionTables(ID As Integer?) As Boolean

        ' Same chaining as LoadLibraryTables. rs1 walks inspections, sections, categories,
        ' components and narratives, and IDString keeps the inspection IDs for the tables that
        ' attach straight to an inspection. The left joins add a single library name, summary or
        ' caption column after I.*, so the table's own columns keep their positions for the
        ' positional copies used on import.
        Dim com As SqlCeCommand = Connection.CreateCommand
        Dim rs1 As SqlCeResultSet = Nothing
        Dim reader As SqlCeDataReader = Nothing
        Dim IDString As String = String.Empty

        For Each table As String In InspectionTables
            ' Depends on InspectionTables listing parents before children, and Invoices before
            ' InvoiceLineItems, because those branches read rs1 as the previous branch left it.
            Select Case table
                Case "Inspections"
                    If ID IsNot Nothing Then
                        ' Library_Name comes along so that importing can resolve Library_ID by
                        ' library name, as both Inspections import methods here do.
                        com.CommandText = String.Format("Select I.*, L.Name as Library_Name From Inspections as I Left Join Libraries as L on I.Library_ID = L.ID WHERE I.ID={0}", ID)
                    Else
                        com.CommandText = String.Format("Select I.*, L.Name as Library_Name From Inspections as I Left Join Libraries as L on I.Library_ID = L.ID")
                    End If
                    com.CommandType = CommandType.Text
                    rs1 = com.ExecuteResultSet(ResultSetOptions.Scrollable)
                    ' Saved inspection IDs, used by documents, contacts, inspectors, general
                    ' comments and invoices. Example: inspections 10 and 11 give 10,11 followed by
                    ' a space.
                    IDString = GetIDString(rs1)
                Case "InspectionSections"
                    If ID IsNot Nothing Then
                        ' LibraryItem_Name from the joined library section is the name the
                        ' InspectionSections import matches on to rebuild LibraryItem_ID. The left
                        ' join keeps sections that have no library item, and their name comes back
                        ' null.
                        com.CommandText = String.Format("Select I.*, LS.Name as LibraryItem_Name From InspectionSections as I Left Join LibrarySections as LS on I.LibraryItem_ID = LS.ID WHERE I.Parent_ID IN ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select I.*, LS.Name as LibraryItem_Name From InspectionSections as I Left Join LibrarySections as LS on I.LibraryItem_ID = LS.ID")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "InspectionCategories"
                    If ID IsNot Nothing Then
                        ' Categories carry the library category name, and the Parent_ID list is
                        ' the section IDs from rs1.
                        com.CommandText = String.Format("Select I.*, LC.Name as LibraryItem_Name From InspectionCategories as I Left Join LibraryCategories as LC on I.LibraryItem_ID = LC.ID WHERE I.Parent_ID IN ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select I.*, LC.Name as LibraryItem_Name From InspectionCategories as I Left Join LibraryCategories as LC on I.LibraryItem_ID = LC.ID")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "InspectionComponents"
                    If ID IsNot Nothing Then
                        ' Components carry the library component name, and the Parent_ID list is
                        ' the category IDs from rs1.
                        com.CommandText = String.Format("Select I.*, LC.Name as LibraryItem_Name From InspectionComponents as I Left Join LibraryComponents as LC on I.LibraryItem_ID = LC.ID WHERE I.Parent_ID IN ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select I.*, LC.Name as LibraryItem_Name From InspectionComponents as I Left Join LibraryComponents as LC on I.LibraryItem_ID = LC.ID")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "InspectionNarratives"
                    If ID IsNot Nothing Then
                        ' Narratives carry the library narrative's Summary rather than a name,
                        ' which matches the Summary lookup in the narrative import methods.
                        com.CommandText = String.Format("Select I.*, LN.Summary as LibraryItem_Summary From InspectionNarratives as I Left Join LibraryNarratives as LN on I.LibraryItem_ID = LN.ID WHERE I.Parent_ID IN ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select I.*, LN.Summary as LibraryItem_Summary From InspectionNarratives as I Left Join LibraryNarratives as LN on I.LibraryItem_ID = LN.ID")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, com.ExecuteResultSet(ResultSetOptions.Scrollable))
                Case "InspectionNarrativePictures"
                    If ID IsNot Nothing Then
                        ' Pictures carry the library picture's Caption. The narrative set in rs1
                        ' supplies the Parent_ID list and is then closed.
                        com.CommandText = String.Format("Select I.*, LN.Caption as LibraryItem_Caption From InspectionNarrativePictures as I Left Join LibraryNarrativePictures as LN on I.LibraryItem_ID = LN.ID WHERE I.Parent_ID IN ({0})", GetIDString(rs1))
                    Else
                        com.CommandText = String.Format("Select I.*, LN.Caption as LibraryItem_Caption From InspectionNarrativePictures as I Left Join LibraryNarrativePictures as LN on I.LibraryItem_ID = LN.ID")
                    End If
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, Nothing)
                Case "InspectionDocuments"
                    If ID IsNot Nothing Then
                        ' Documents filter on IDString, the inspection IDs, and carry the library
                        ' document name for the Name-based lookup on import.
                        com.CommandText = String.Format("Select IDOC.*, LD.Name as LibraryItem_Name from InspectionDocuments as IDOC Left Join LibraryDocuments as LD on IDOC.LibraryItem_ID = LD.ID Where IDOC.Parent_ID in ({0})", IDString)
                    Else
                        com.CommandText = String.Format("Select IDOC.*, LD.Name as LibraryItem_Name from InspectionDocuments as IDOC Left Join LibraryDocuments as LD on IDOC.LibraryItem_ID = LD.ID")
                    End If
                    com.CommandType = CommandType.Text
                    rs1 = Nothing
                Case "InspectionContacts"
                    If ID IsNot Nothing Then
                        ' Contacts and inspectors point to their inspection through Inspection_ID
                        ' rather than Parent_ID. Their query has no join.
                        com.CommandText = String.Format("Select * from InspectionContacts Where Inspection_ID in ({0})", IDString)
                    Else
                        com.CommandText = String.Format("Select * from InspectionContacts")
                    End If
                    com.CommandType = CommandType.Text
                    rs1 = Nothing
                Case "InspectionInspectors"
                    If ID IsNot Nothing Then
                        com.CommandText = String.Format("Select * from InspectionInspectors Where Inspection_ID in ({0})", IDString)
                    Else
                        com.CommandText = String.Format("Select * from InspectionInspectors")
                    End If
                    com.CommandType = CommandType.Text
                    rs1 = Nothing
                Case "InspectionGeneralComments"
                    If ID IsNot Nothing Then
                        ' General comments carry the library comment's Summary and filter on the
                        ' saved inspection IDs.
                        com.CommandText = String.Format("Select I.*, LGC.Summary as LibraryItem_Summary From InspectionGeneralComments as I Left Join LibraryGeneralComments as LGC on I.LibraryItem_ID = LGC.ID WHERE I.Parent_ID IN ({0})", IDString)
                    Else
                        com.CommandText = String.Format("Select I.*, LGC.Summary as LibraryItem_Summary From InspectionGeneralComments as I Left Join LibraryGeneralComments as LGC on I.LibraryItem_ID = LGC.ID")
                    End If
                    com.CommandType = CommandType.Text
                    rs1 = Nothing
                Case "Invoices"
                    ' Runs with or without an ID. The join keeps only invoices referenced by a
                    ' loaded inspection's Invoice_ID and adds that inspection's ID as
                    ' Inspection_ID. With no inspections, IDString is NULL and no invoice is read.
                    com.CommandText = String.Format("Select I.*, INSP.ID as Inspection_ID From Invoices as I Left Join Inspections as INSP on I.ID = INSP.Invoice_ID WHERE INSP.ID IN ({0})", IDString)
                    com.CommandType = CommandType.Text
                    ' Opened as a scrollable set so the next branch can rewind it and list the
                    ' invoice IDs.
                    rs1 = com.ExecuteResultSet(ResultSetOptions.Scrollable)
                Case "InvoiceLineItems"
                    ' Line items filter on the invoice IDs from rs1. The invoice set is closed
                    ' right after this text is built.
                    com.CommandText = String.Format("Select I.*  From InvoiceLineItems as I WHERE I.Invoice_ID IN ({0})", GetIDString(rs1))
                    com.CommandType = CommandType.Text
                    ReplaceResultSet(rs1, Nothing)
                Case Else
                    MsgBox("TransportMobile.vb::LoadInspectionTables unrecognized table " & table)
            End Select

            Try
                ' Rows go into InspectionDataSet's table of the same name. A name missing from the
                ' DataSet fails here and is reported like any other load error.
                reader = com.ExecuteReader()
                InspectionDataSet.Tables(table).Load(reader, LoadOption.OverwriteChanges)
            Catch ex As Exception
                ' Same failure handling as the library load: close the reader and the chained set,
                ' report the table, and return False with earlier tables left loaded.
                If reader IsNot Nothing Then
                    reader.Close()
                End If
                MsgBox(String.Format("Inspection table {0} could not be loaded. {1}", table, ex.Message), MsgBoxStyle.Exclamation, "Error exporting Inspection")
                ReplaceResultSet(rs1, Nothing)
                Return False
            End Try
        Next

        ' Reached only when every table in InspectionTables loaded.
        Return True

    End Function


    ''' <summary>
    ''' Reads every table in SystemTables whole, through TableDirect, into SystemDataSet. A single
    ''' Try wraps the loop, so the first failure ends it and later tables are not read.
    ''' </summary>
    Protected Overrides Function LoadSystemTypesTables() As Boolean

        Dim com As SqlCeCommand = Connection.CreateCommand
        Dim reader As SqlCeDataReader = Nothing

        Try

            For Each table As String In SystemTables
                com.CommandText = table
                com.CommandType = CommandType.TableDirect
                reader = com.ExecuteReader
                ' OverwriteChanges replaces rows with matching keys, so calling this again
                ' refreshes the system tables instead of duplicating them.
                SystemDataSet.Tables(table).Load(reader, LoadOption.OverwriteChanges)
            Next

        Catch ex As Exception
            If reader IsNot Nothing Then
                reader.Close()
            End If
            MsgBox(String.Format("System Types tables could not be loaded. {0}", ex.Message), MsgBoxStyle.Exclamation, "Error exporting Inspection")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Not supported here. It shows a message and, with no Return, yields the Boolean default
    ''' False, which callers see as a failed load.
    ''' </summary>
    Protected Overrides Function LoadHistoryTables(histFilterData As HistoryFilterData) As Boolean
        MsgBox("Inspection History Backup not supported on Mobile.")
    End Function

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Builds a list of the ID column, separated by a comma and a space, from a reader read forward
    ''' to its end. For example, rows with IDs 4 and 5 give "4, 5". With no rows it returns the
    ''' literal NULL, so an IN (NULL) clause matches nothing rather than being left empty.
    ''' </summary>
    Private Function GetIDString(ByRef reader As SqlCeDataReader) As String

        Dim ID As String = String.Empty

        While reader.Read
            If ID.Length > 0 Then
                ID &= ", "
            End If
            ID &= reader("ID").ToString
        End While

        If String.IsNullOrEmpty(ID) Then
            ID = "NULL"
        End If

        Return ID

    End Function

    ''' <summary>
    ''' Result-set version used by the load methods. It returns NULL when the set has no rows.
    ''' Otherwise ReadFirst rewinds to the first row, which needs a scrollable set and lets the same
    ''' set be listed again after an earlier pass. For example, IDs 3, 7 and 9 give "3,7 ,9 ", which
    ''' SQL still reads as three values. The set is left positioned after its last row.
    ''' </summary>
    Private Function GetIDString(ByRef rs As SqlCeResultSet) As String

        Dim ID As String = "NULL"

        If rs.HasRows Then
            rs.ReadFirst()
            ID = rs("ID").ToString
            While rs.Read
                ID &= String.Format(",{0} ", rs("ID").ToString)
            End While

        End If

        Return ID

    End Function

    ''' <summary>
    ''' Closes the set held in rs, if any, and puts newSet in its place.
    ''' </summary>
    Private Sub ReplaceResultSet(ByRef rs As SqlCeResultSet, newSet As SqlCeResultSet)
        ' rs is ByRef, so the caller's own variable ends up pointing at newSet. Passing Nothing
        ' simply closes the current set and clears the variable.
        If rs IsNot Nothing Then
            rs.Close()
        End If
        rs = newSet
    End Sub

    ''' <summary>
    ''' History lookups are not supported here. After the message, the function returns an empty
    ''' Integer?.
    ''' </summary>
    Protected Overrides Function FindHistoryID(dr As DataRow) As Integer?

        MsgBox("TransportMobile.vb, Inspection History not supported.")

    End Function


    ''' <summary>
    ''' The base-class builder fills in the query for parentID. A DBNull result gives Nothing, and
    ''' any other scalar is returned converted to Integer?.
    ''' </summary>
    Protected Overrides Function FindInvoiceID(parentID As Integer) As Integer?

        Dim com As SqlCeCommand = Connection.CreateCommand
        Me.BuildSQL_SelectInvoiceID(com, parentID)
        Dim value = com.ExecuteScalar
        If value.Equals(DBNull.Value) Then
            Return Nothing
        Else
            Return value
        End If

    End Function

    ''' <summary>
    ''' Returns the first column of the first matching row as Integer?. ExecuteScalar gives Nothing
    ''' when no row matches, which becomes an empty Integer?.
    ''' </summary>
    Protected Overrides Function FindID(tableName As String, searchField1 As String, value1 As String,
                                       Optional searchField2 As String = Nothing, Optional value2 As String = Nothing) As Integer?

        Dim com As SqlCeCommand = Connection.CreateCommand
        Me.BuildSQL_SelectID_1(com, tableName, searchField1, value1, searchField2, value2)

        Return com.ExecuteScalar

    End Function

    ''' <summary>
    ''' Second form of FindID. The base-class builder composes the query from the parent field, the
    ''' parent ID and the row, and the scalar converts to Integer? in the same way.
    ''' </summary>
    Protected Overrides Function FindID(tableName As String, parentFieldName As String, parentID As Object, dr As DataRow) As Integer?

        Dim com As SqlCeCommand = Connection.CreateCommand
        Me.BuildSQL_SelectID_2(com, tableName, parentFieldName, parentID, dr)

        Return com.ExecuteScalar

    End Function

    ''' <summary>
    ''' Existence test. ExecuteScalar returns Nothing only when the query yields no row, so any row
    ''' counts as found, even one whose first column is null and comes back as DBNull.
    ''' </summary>
    Protected Overrides Function FindRecord(tableName As String, pk() As KeyPair) As Boolean

        Dim com As SqlCeCommand = Connection.CreateCommand
        Me.BuildSQL_SelectAllMultipleKeys(com, tableName, pk)
        Dim result = com.ExecuteScalar
        If result Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the raw value of one field for the given ID without conversion. The invoice failure
    ''' messages, for example, cast it to a string themselves.
    ''' </summary>
    Protected Overrides Function FindFieldByID(tableName As String, fieldName As String, ID As Integer) As Object

        Dim com As SqlCeCommand = Connection.CreateCommand
        Me.BuildSQL_SelectFieldByID(com, tableName, fieldName, ID)
        Return com.ExecuteScalar

    End Function

    ''' <summary>
    ''' Overwrites the existing library MobileID in place. Columns are matched by position, so
    ''' row(i) must follow the table's column order, as a Select * row loaded by LoadLibraryTables
    ''' does. ID and Sort keep their stored values, so an updated library keeps its place in the
    ''' list, and Name is replaced when the import supplies a new name.
    ''' </summary>
    Protected Overrides Sub Libraries_UpdateFromTransport(MobileID As Integer, row As DataRow)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM Libraries WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        ' Scrollable plus Updatable lets the single selected row be changed in place and written
        ' back with Update.
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        ' The schema table has one row per result-set field, in field order, so schema row i names
        ' field i and the checks below can go by column name.
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Name") AndAlso
                   currentImportInfo.NewName IsNot Nothing Then
                    rs.SetValue(i, currentImportInfo.NewName)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The SetValue calls above only stage values. Update writes them in one step, and
            ' ItemRestored is raised only after it succeeds.
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update Library Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            ' Finally runs on success and after the Exit Sub in the catch, so both paths release
            ' the one-row set and its command.
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds a library as a new row through the class-level rsLibraries/recLibraries pair. Every
    ''' column except ID is written on each call, so no value from an earlier insert stays in the
    ''' reused record. Returns the new identity, or Nothing when the insert fails.
    ''' </summary>
    Protected Overrides Function Libraries_InsertFromTransport(row As DataRow) As Integer?

        Dim rs As SqlCeResultSet = rsLibraries
        ' Ordinals come from the record, whose layout matches the table, so they line up with
        ' row(i) when the incoming row keeps the table's column order.
        Dim colIdxID = recLibraries.GetOrdinal("ID")
        Dim colIdxName = recLibraries.GetOrdinal("Name")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxName AndAlso
                   currentImportInfo.NewName IsNot Nothing Then
                    recLibraries.SetValue(i, currentImportInfo.NewName)
                Else
                    recLibraries.SetValue(i, row(i))
                End If
            End If
        Next

        'determine new Sort Value.
        ceCmd.CommandText = _
            String.Format("Select COALESCE(MAX(Sort), 0) + 1 From Libraries")
        ' The Sort copied from the row is always replaced, whatever the import action, so a new
        ' library goes after all existing ones. For example, stored Sorts 1, 2 and 5 give 6, and
        ' an empty table gives COALESCE(NULL, 0) + 1 = 1.
        ceCmd.CommandType = CommandType.Text
        recLibraries.SetValue(recLibraries.GetOrdinal("Sort"), ceCmd.ExecuteScalar())

        'try to insert into the database.
        Try
            ' GetNewID must follow Insert directly, because @@IDENTITY reports the last identity
            ' generated on this connection.
            rs.Insert(recLibraries)
            Libraries_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            ' The return value is never assigned on this path, so a failed insert returns Nothing
            ' after the message.
            MsgBox("Failed to insert Libraries Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Updates a section and attaches it to parentMobileID, the library's ID in this database,
    ''' ignoring any Parent_ID carried in the row. Sort is left out of the copy loop and settled by
    ''' DetermineSortOnUpdate.
    ''' </summary>
    Protected Overrides Sub LibrarySections_UpdateFromTransport(MobileID As Integer, row As DataRow, _
                                                                parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LibrarySections WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' Outside Append mode, the incoming Sort is restored. In Append mode, the stored Sort
            ' stays as it was.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LibrarySections Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a section under parentMobileID through the shared section pair. Parent_ID always
    ''' comes from the argument, never from the row, and the new identity is returned, or Nothing on
    ''' failure.
    ''' </summary>
    Protected Overrides Function LibrarySections_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsLibrarySections
        Dim colIdxID = recLibrarySections.GetOrdinal("ID")
        Dim colIdxPID = recLibrarySections.GetOrdinal("Parent_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rsLibrarySections.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recLibrarySections.SetValue(i, parentMobileID)
                Else
                    recLibrarySections.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode the section goes after its siblings in the same library; for example,
            ' siblings with Sorts 1 to 3 give 4. Other modes keep the Sort copied from the row.
            DetermineSortOnInsert(recLibrarySections, "LibrarySections", parentMobileID, "Parent_ID")
            rs.Insert(recLibrarySections)
            LibrarySections_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LibrarySections Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Same update scheme as sections, one level down. The category is attached to section
    ''' parentMobileID, and Sort depends on the import action.
    ''' </summary>
    Protected Overrides Sub LibraryCategories_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                  parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LibraryCategories WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' Restores the incoming Sort unless the import is appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LibraryCategories Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a category under section parentMobileID. Parent_ID comes from the argument, the
    ''' identity is read back afterwards, and Nothing is returned on failure.
    ''' </summary>
    Protected Overrides Function LibraryCategories_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsLibraryCategories
        Dim colIdxID = recLibraryCategories.GetOrdinal("ID")
        Dim colIdxPID = recLibraryCategories.GetOrdinal("Parent_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rsLibraryCategories.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recLibraryCategories.SetValue(i, parentMobileID)
                Else
                    recLibraryCategories.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode, Sort becomes one more than the highest Sort among that section's
            ' categories.
            DetermineSortOnInsert(recLibraryCategories, "LibraryCategories", parentMobileID, "Parent_ID")
            rs.Insert(recLibraryCategories)
            LibraryCategories_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LibraryCategories Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Updates a component and attaches it to category parentMobileID. Every other column except ID
    ''' and Sort is copied from the row by position.
    ''' </summary>
    Protected Overrides Sub LibraryComponents_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                  parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LibraryComponents WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' Sort handling is the same as for sections and categories: the incoming value is kept
            ' unless the import is appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LibraryComponents Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a component under category parentMobileID using the shared component pair, and
    ''' returns its new identity or Nothing.
    ''' </summary>
    Protected Overrides Function LibraryComponents_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsLibraryComponents
        Dim colIdxID = recLibraryComponents.GetOrdinal("ID")
        Dim colIdxPID = recLibraryComponents.GetOrdinal("Parent_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rsLibraryComponents.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recLibraryComponents.SetValue(i, parentMobileID)
                Else
                    recLibraryComponents.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' Append mode numbers the component after the highest Sort in its category.
            DetermineSortOnInsert(recLibraryComponents, "LibraryComponents", parentMobileID, "Parent_ID")
            rs.Insert(recLibraryComponents)
            LibraryComponents_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LibraryComponents Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Updates a narrative under component parentMobileID. The failure message identifies it by
    ''' Summary, because narratives are matched by Summary elsewhere in this class too.
    ''' </summary>
    Protected Overrides Sub LibraryNarratives_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                  parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LibraryNarratives WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' Keeps the incoming Sort outside Append mode.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LibraryNarratives Record " & rs("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a narrative under component parentMobileID and returns the new identity, or Nothing
    ''' if Insert throws.
    ''' </summary>
    Protected Overrides Function LibraryNarratives_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsLibraryNarratives
        Dim colIdxID = recLibraryNarratives.GetOrdinal("ID")
        Dim colIdxPID = recLibraryNarratives.GetOrdinal("Parent_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rsLibraryNarratives.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recLibraryNarratives.SetValue(i, parentMobileID)
                Else
                    recLibraryNarratives.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode the narrative follows its siblings under the same component.
            DetermineSortOnInsert(recLibraryNarratives, "LibraryNarratives", parentMobileID, "Parent_ID")
            rs.Insert(recLibraryNarratives)
            LibraryNarratives_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LibraryNarratives Record " & row("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Updates a narrative picture under narrative parentMobileID. Pictures are named by Caption in
    ''' the failure message.
    ''' </summary>
    Protected Overrides Sub LibraryNarrativePictures_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                         parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LibraryNarrativePictures WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The Sort rule matches the other library levels.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LibraryNarrativePictures Record " & rs("Caption").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a picture under narrative parentMobileID through the shared picture pair and returns
    ''' the new identity or Nothing.
    ''' </summary>
    Protected Overrides Function LibraryNarrativePictures_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsLibraryNarrativePictures
        Dim colIdxID = recLibraryNarrativePictures.GetOrdinal("ID")
        Dim colIdxPID = recLibraryNarrativePictures.GetOrdinal("Parent_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rsLibraryNarrativePictures.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recLibraryNarrativePictures.SetValue(i, parentMobileID)
                Else
                    recLibraryNarrativePictures.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' Append mode places the picture after the other pictures of the same narrative.
            DetermineSortOnInsert(recLibraryNarrativePictures, "LibraryNarrativePictures", parentMobileID, "Parent_ID")
            rs.Insert(recLibraryNarrativePictures)
            LibraryNarrativePictures_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LibraryNarrativePictures Record " & row("Caption").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Updates a library document and attaches it to library parentMobileID. All other columns
    ''' except ID and Sort come from the row.
    ''' </summary>
    Protected Overrides Sub LibraryDocuments_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                 parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LibraryDocuments WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' Keeps the incoming Sort outside Append mode, as for the other library tables.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LibraryDocuments Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a document under library parentMobileID and returns the new identity, or Nothing on
    ''' failure.
    ''' </summary>
    Protected Overrides Function LibraryDocuments_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsLibraryDocuments
        Dim colIdxID = recLibraryDocuments.GetOrdinal("ID")
        Dim colIdxPID = recLibraryDocuments.GetOrdinal("Parent_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rsLibraryDocuments.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recLibraryDocuments.SetValue(i, parentMobileID)
                Else
                    recLibraryDocuments.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' Documents are numbered within both the library and their document type. In Append
            ' mode, library 8 and type 2 give the condition Where Parent_ID='8' and
            ' DocumentType_ID='2', so each type has its own Sort sequence starting at 1.
            DetermineSortOnInsert(recLibraryDocuments, "LibraryDocuments", parentMobileID, "Parent_ID",
                                  row("DocumentType_ID"), "DocumentType_ID")
            rs.Insert(recLibraryDocuments)
            LibraryDocuments_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LibraryDocuments Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Updates a library general comment under library parentMobileID. The failure message shows
    ''' its Summary.
    ''' </summary>
    Protected Overrides Sub LibraryGeneralComments_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                       parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LibraryGeneralComments WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The usual Sort rule: the incoming value is kept unless appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LibraryGeneralComments Record " & rs("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a general comment under library parentMobileID and returns the new identity, or
    ''' Nothing on failure.
    ''' </summary>
    Protected Overrides Function LibraryGeneralComments_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsLibraryGeneralComments
        Dim colIdxID = recLibraryGeneralComments.GetOrdinal("ID")
        Dim colIdxPID = recLibraryGeneralComments.GetOrdinal("Parent_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rsLibraryGeneralComments.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recLibraryGeneralComments.SetValue(i, parentMobileID)
                Else
                    recLibraryGeneralComments.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode the comment follows the library's existing general comments.
            DetermineSortOnInsert(recLibraryGeneralComments, "LibraryGeneralComments", parentMobileID, "Parent_ID")
            rs.Insert(recLibraryGeneralComments)
            LibraryGeneralComments_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LibraryGeneralComments Record " & row("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

#End Region

#Region " Update Inspections - RESIDENTIAL specific table "

    ''' <summary>
    ''' Overwrites an existing inspection. Library_ID is not copied but looked up from the library
    ''' name carried in the row, so the inspection points at a library in this database. Invoice_ID
    ''' is only cleared, never taken from the row, and a Name override from the import is applied.
    ''' </summary>
    Protected Overrides Sub Inspections_UpdateFromTransport(MobileID As Integer, row As DataRow)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM Inspections WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Library_ID") Then
                    'look up Library_ID value based on Library_Name value passed in
                    com.CommandText = _
                    String.Format("SELECT ID FROM Libraries WHERE Name='{0}'", Escape(row("Library_Name").ToString))
                    ' The row's name goes through Escape before being placed in the quoted
                    ' literal. If two libraries share the name, ExecuteScalar returns whichever
                    ' row comes first.
                    com.CommandType = CommandType.Text
                    rs.SetValue(i, com.ExecuteScalar)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("Name") AndAlso
                   currentImportInfo.NewName IsNot Nothing Then
                    rs.SetValue(i, currentImportInfo.NewName)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("Invoice_ID") Then
                    ' A null incoming Invoice_ID clears the link. A non-null one is ignored, which
                    ' leaves the stored Invoice_ID in place.
                    If row(i).Equals(DBNull.Value) Then
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    ' The ChildSectionsLoaded, ChildDocumentsLoaded and ChildGeneralCommentsLoaded
                    ' flags can go from False to True but never back. A stored True meeting an
                    ' incoming False is skipped; for example, stored True and incoming False keeps
                    ' True, while stored False and incoming True writes True.
                    If dtSchema.Rows(i).Item("ColumnName").Equals("ChildSectionsLoaded") AndAlso
                       (rs.GetValue(i) = True And row(i) = False) Then
                        Continue For
                    End If
                    If dtSchema.Rows(i).Item("ColumnName").Equals("ChildDocumentsLoaded") AndAlso
                       (rs.GetValue(i) = True And row(i) = False) Then
                        Continue For
                    End If
                    If dtSchema.Rows(i).Item("ColumnName").Equals("ChildGeneralCommentsLoaded") AndAlso
                       (rs.GetValue(i) = True And row(i) = False) Then
                        Continue For
                    End If
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' Library and flag adjustments are all staged, and this single Update writes them.
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update Inspections Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds a new inspection through the shared pair. Library_ID is resolved by name as in the
    ''' update, Invoice_ID always starts null, and Sort is always one past every existing
    ''' inspection, whatever the import action, because no parent group is passed.
    ''' </summary>
    Protected Overrides Function Inspections_InsertFromTransport(row As DataRow) As Integer?

        Dim rs As SqlCeResultSet = rsInspections
        Dim colIdxID = recInspections.GetOrdinal("ID")
        Dim colIdxLibID = recInspections.GetOrdinal("Library_ID")
        Dim colIdxName = recInspections.GetOrdinal("Name")
        Dim colIdxInvID = recInspections.GetOrdinal("Invoice_ID")
        Dim colIdxSort = recInspections.GetOrdinal("Sort")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxLibID Then
                    'look up Library_ID value based on Library_Name value passed in
                    ceCmd.CommandText = _
                    String.Format("SELECT ID FROM Libraries WHERE Name='{0}'", Escape(row("Library_Name").ToString))
                    ceCmd.CommandType = CommandType.Text
                    ' The library lookup runs on the shared ceCmd and is executed at once, before
                    ' any later column can reuse the command.
                    recInspections.SetValue(i, ceCmd.ExecuteScalar)
                ElseIf i = colIdxName AndAlso
                    currentImportInfo.NewName IsNot Nothing Then
                    recInspections.SetValue(i, currentImportInfo.NewName)
                ElseIf i = colIdxInvID Then
                    ' The new inspection starts unlinked. Invoices_InsertFromTransport sets
                    ' Invoice_ID later with an UPDATE once the invoice exists in this database.
                    recInspections.SetValue(i, DBNull.Value)
                ElseIf i = colIdxSort Then
                    ' RecalculateSort with no parent gives one more than the highest Sort of all
                    ' inspections; for example, 12 when the highest is 11.
                    recInspections.SetValue(i, RecalculateSort("Inspections"))
                Else
                    recInspections.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            rs.Insert(recInspections)
            ' The identity is read before ItemRestored is raised, so handlers run after the new ID
            ' is known.
            Inspections_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert Inspections Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the section to inspection parentMobileID and rebuilds LibraryItem_ID from this
    ''' database: the parent inspection's Library_ID plus the row's library item name pick the
    ''' LibrarySections row. The parent inspection must already be stored here, because the lookup
    ''' reads it by parentMobileID.
    ''' </summary>
    Protected Overrides Sub InspectionSections_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                   parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionSections WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("LibraryItem_ID") Then
                    ' lookup LibraryItem_ID based on section name and related library ID
                    com.CommandText = String.Format("SELECT Library_ID from Inspections WHERE ID={0}", parentMobileID)
                    com.CommandType = CommandType.Text
                    ' ExecuteScalar runs twice, once to test for null and once to read the value.
                    ' An inspection without a library gives the section a null link. For example,
                    ' inspection 40 with Library_ID 3 and a LibraryItem_Name of Roof looks for a
                    ' LibrarySections row named Roof with Parent_ID 3.
                    If Not com.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libID As Integer = CInt(com.ExecuteScalar)
                        com.CommandText =
                            String.Format("SELECT ID FROM LibrarySections WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libID.ToString)
                        com.CommandType = CommandType.Text
                        rs.SetValue(i, com.ExecuteScalar)
                    Else
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    ' ChildrenLoaded follows the same one-way rule as the inspection flags: a
                    ' stored True is never overwritten by an incoming False.
                    If dtSchema.Rows(i).Item("ColumnName").Equals("ChildrenLoaded") AndAlso
                       (rs.GetValue(i) = True And row(i) = False) Then
                        Continue For
                    End If
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' Sort is restored from the row unless appending, after the library link has been
            ' rebuilt.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionSections Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a section under inspection parentMobileID. LibraryItem_ID is rebuilt through the
    ''' parent's library as in the update, using the shared ceCmd.
    ''' </summary>
    Protected Overrides Function InspectionSections_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionSections
        Dim colIdxID = recInspectionSections.GetOrdinal("ID")
        Dim colIdxPID = recInspectionSections.GetOrdinal("Parent_ID")
        Dim colIdxLibItemID = recInspectionSections.GetOrdinal("LibraryItem_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recInspectionSections.SetValue(i, parentMobileID)
                ElseIf i = colIdxLibItemID Then
                    ' lookup LibraryItem_ID based on section name and related library ID
                    ceCmd.CommandText = String.Format("SELECT Library_ID from Inspections WHERE ID={0}", parentMobileID)
                    ceCmd.CommandType = CommandType.Text
                    ' A null Library_ID on the parent inspection leaves the new section unlinked
                    ' instead of attempting the name lookup.
                    If Not ceCmd.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libID As Integer = CInt(ceCmd.ExecuteScalar)
                        ceCmd.CommandText =
                            String.Format("SELECT ID FROM LibrarySections WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libID.ToString)
                        ceCmd.CommandType = CommandType.Text
                        recInspectionSections.SetValue(i, ceCmd.ExecuteScalar)
                    Else
                        recInspectionSections.SetValue(i, DBNull.Value)
                    End If
                Else
                    recInspectionSections.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode the section goes after the inspection's existing sections. Otherwise
            ' the row's Sort is kept.
            DetermineSortOnInsert(recInspectionSections, "InspectionSections", parentMobileID, "Parent_ID")
            rs.Insert(recInspectionSections)
            InspectionSections_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert InspectionSections Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the category to inspection section parentMobileID. LibraryItem_ID is rebuilt
    ''' through the parent section's own library link: that library section's categories are
    ''' searched by the row's library item name.
    ''' </summary>
    Protected Overrides Sub InspectionCategories_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                     parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionCategories WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("LibraryItem_ID") Then
                    ' lookup LibraryItem_ID based on category name and related library section ID
                    com.CommandText = String.Format("SELECT LibraryItem_ID from InspectionSections WHERE ID={0}", parentMobileID)
                    com.CommandType = CommandType.Text
                    ' For example, section 51 linked to library section 7, with a category named
                    ' Gutters, finds the LibraryCategories row named Gutters with Parent_ID 7. A
                    ' section with no library link makes the category's link null too, so missing
                    ' links pass down the tree.
                    If Not com.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libSectionID As Integer = CInt(com.ExecuteScalar)
                        com.CommandText =
                            String.Format("SELECT ID FROM LibraryCategories WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libSectionID.ToString)
                        com.CommandType = CommandType.Text
                        rs.SetValue(i, com.ExecuteScalar)
                    Else
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    ' Keeps a stored ChildrenLoaded of True when the incoming row says False.
                    If dtSchema.Rows(i).Item("ColumnName").Equals("ChildrenLoaded") AndAlso
                       (rs.GetValue(i) = True And row(i) = False) Then
                        Continue For
                    End If
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionCategories Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a category under inspection section parentMobileID, with the library link rebuilt
    ''' the same way as in the update.
    ''' </summary>
    Protected Overrides Function InspectionCategories_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionCategories
        Dim colIdxID = recInspectionCategories.GetOrdinal("ID")
        Dim colIdxPID = recInspectionCategories.GetOrdinal("Parent_ID")
        Dim colIdxLibItemID = recInspectionCategories.GetOrdinal("LibraryItem_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recInspectionCategories.SetValue(i, parentMobileID)
                ElseIf i = colIdxLibItemID Then
                    ' lookup LibraryItem_ID based on category name and related library section ID
                    ceCmd.CommandText = String.Format("SELECT LibraryItem_ID from InspectionSections WHERE ID={0}", parentMobileID)
                    ceCmd.CommandType = CommandType.Text
                    ' The parent section must already carry its rebuilt LibraryItem_ID, so
                    ' sections have to be imported before their categories.
                    If Not ceCmd.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libSectionID As Integer = CInt(ceCmd.ExecuteScalar)
                        ceCmd.CommandText =
                            String.Format("SELECT ID FROM LibraryCategories WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libSectionID.ToString)
                        ceCmd.CommandType = CommandType.Text
                        recInspectionCategories.SetValue(i, ceCmd.ExecuteScalar)
                    Else
                        recInspectionCategories.SetValue(i, DBNull.Value)
                    End If
                Else
                    recInspectionCategories.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' Append mode numbers the category after its siblings in the same inspection section.
            DetermineSortOnInsert(recInspectionCategories, "InspectionCategories", parentMobileID, "Parent_ID")
            rs.Insert(recInspectionCategories)
            InspectionCategories_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert InspectionCategories Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the component to inspection category parentMobileID. LibraryItem_ID is the
    ''' LibraryComponents row whose name matches and whose Parent_ID is the parent category's
    ''' library link.
    ''' </summary>
    Protected Overrides Sub InspectionComponents_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                     parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionComponents WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("LibraryItem_ID") Then
                    ' lookup LibraryItem_ID based on component name and related library category ID
                    com.CommandText = String.Format("SELECT LibraryItem_ID from InspectionCategories WHERE ID={0}", parentMobileID)
                    com.CommandType = CommandType.Text
                    ' No library link on the parent category means a null link here. For example,
                    ' a category linked to library category 14 and a component named Flashing look
                    ' for LibraryComponents with Name Flashing and Parent_ID 14.
                    If Not com.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libCatID As Integer = CInt(com.ExecuteScalar)
                        com.CommandText =
                            String.Format("SELECT ID FROM LibraryComponents WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libCatID.ToString)
                        com.CommandType = CommandType.Text
                        rs.SetValue(i, com.ExecuteScalar)
                    Else
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    ' Keeps a stored ChildrenLoaded of True when the incoming row says False.
                    If dtSchema.Rows(i).Item("ColumnName").Equals("ChildrenLoaded") AndAlso
                       (rs.GetValue(i) = True And row(i) = False) Then
                        Continue For
                    End If
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionComponents Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a component under inspection category parentMobileID and rebuilds its library link
    ''' through the parent category.
    ''' </summary>
    Protected Overrides Function InspectionComponents_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionComponents
        Dim colIdxID = recInspectionComponents.GetOrdinal("ID")
        Dim colIdxPID = recInspectionComponents.GetOrdinal("Parent_ID")
        Dim colIdxLibItemID = recInspectionComponents.GetOrdinal("LibraryItem_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recInspectionComponents.SetValue(i, parentMobileID)
                ElseIf i = colIdxLibItemID Then
                    ' lookup LibraryItem_ID based on component name and related library category ID
                    ceCmd.CommandText = String.Format("SELECT LibraryItem_ID from InspectionCategories WHERE ID={0}", parentMobileID)
                    ceCmd.CommandType = CommandType.Text
                    If Not ceCmd.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libCatID As Integer = CInt(ceCmd.ExecuteScalar)
                        ceCmd.CommandText =
                            String.Format("SELECT ID FROM LibraryComponents WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libCatID.ToString)
                        ceCmd.CommandType = CommandType.Text
                        recInspectionComponents.SetValue(i, ceCmd.ExecuteScalar)
                    Else
                        recInspectionComponents.SetValue(i, DBNull.Value)
                    End If
                Else
                    recInspectionComponents.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode the component goes after the category's existing components.
            DetermineSortOnInsert(recInspectionComponents, "InspectionComponents", parentMobileID, "Parent_ID")
            rs.Insert(recInspectionComponents)
            InspectionComponents_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert InspectionComponents Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the narrative to inspection component parentMobileID. The library link is found by
    ''' Summary, not by name, among the narratives of the parent component's library component.
    ''' </summary>
    Protected Overrides Sub InspectionNarratives_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                     parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionNarratives WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("LibraryItem_ID") Then
                    ' lookup LibraryItem_ID based on narrative summary and related library component ID
                    com.CommandText = String.Format("SELECT LibraryItem_ID from InspectionComponents WHERE ID={0}", parentMobileID)
                    com.CommandType = CommandType.Text
                    ' For example, a parent component linked to library component 22 and a row
                    ' summary of Loose shingles look for LibraryNarratives with that Summary and
                    ' Parent_ID 22. A parent with no link gives a null link.
                    If Not com.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libCompID As Integer = CInt(com.ExecuteScalar)
                        com.CommandText =
                            String.Format("SELECT ID FROM LibraryNarratives WHERE Summary='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Summary").ToString), libCompID.ToString)
                        com.CommandType = CommandType.Text
                        rs.SetValue(i, com.ExecuteScalar)
                    Else
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    ' Keeps a stored ChildrenLoaded of True when the incoming row says False.
                    If dtSchema.Rows(i).Item("ColumnName").Equals("ChildrenLoaded") AndAlso
                       (rs.GetValue(i) = True And row(i) = False) Then
                        Continue For
                    End If
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionNarratives Record " & rs("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a narrative under inspection component parentMobileID, matching its library
    ''' narrative by Summary.
    ''' </summary>
    Protected Overrides Function InspectionNarratives_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionNarratives
        Dim colIdxID = recInspectionNarratives.GetOrdinal("ID")
        Dim colIdxPID = recInspectionNarratives.GetOrdinal("Parent_ID")
        Dim colIdxLibItemID = recInspectionNarratives.GetOrdinal("LibraryItem_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recInspectionNarratives.SetValue(i, parentMobileID)
                ElseIf i = colIdxLibItemID Then
                    ' lookup LibraryItem_ID based on narrative summary and related library component ID
                    ceCmd.CommandText = String.Format("SELECT LibraryItem_ID from InspectionComponents WHERE ID={0}", parentMobileID)
                    ceCmd.CommandType = CommandType.Text
                    If Not ceCmd.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libCompID As Integer = CInt(ceCmd.ExecuteScalar)
                        ceCmd.CommandText =
                            String.Format("SELECT ID FROM LibraryNarratives WHERE Summary='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Summary").ToString), libCompID.ToString)
                        ceCmd.CommandType = CommandType.Text
                        recInspectionNarratives.SetValue(i, ceCmd.ExecuteScalar)
                    Else
                        recInspectionNarratives.SetValue(i, DBNull.Value)
                    End If
                Else
                    recInspectionNarratives.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' Append mode places the narrative after the component's existing narratives.
            DetermineSortOnInsert(recInspectionNarratives, "InspectionNarratives", parentMobileID, "Parent_ID")
            rs.Insert(recInspectionNarratives)
            InspectionNarratives_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert InspectionNarratives Record " & row("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the picture to inspection narrative parentMobileID and matches its library picture
    ''' by Caption, under the parent narrative's library narrative. Pictures have no ChildrenLoaded
    ''' flag, so every other column is copied as is.
    ''' </summary>
    Protected Overrides Sub InspectionNarrativePictures_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                            parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionNarrativePictures WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("LibraryItem_ID") Then
                    ' lookup LibraryItem_ID based on picture caption and related library narrative ID
                    com.CommandText = String.Format("SELECT LibraryItem_ID from InspectionNarratives WHERE ID={0}", parentMobileID)
                    com.CommandType = CommandType.Text
                    ' A parent narrative without a library link leaves the picture unlinked.
                    If Not com.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libNarrID As Integer = CInt(com.ExecuteScalar)
                        com.CommandText =
                            String.Format("SELECT ID FROM LibraryNarrativePictures WHERE Caption='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Caption").ToString), libNarrID.ToString)
                        com.CommandType = CommandType.Text
                        rs.SetValue(i, com.ExecuteScalar)
                    Else
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The incoming Sort is restored unless appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionNarrativePictures Record " & rs("Caption").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a picture under inspection narrative parentMobileID and rebuilds its library link by
    ''' Caption.
    ''' </summary>
    Protected Overrides Function InspectionNarrativePictures_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionNarrativePictures
        Dim colIdxID = recInspectionNarrativePictures.GetOrdinal("ID")
        Dim colIdxPID = recInspectionNarrativePictures.GetOrdinal("Parent_ID")
        Dim colIdxLibItemID = recInspectionNarrativePictures.GetOrdinal("LibraryItem_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recInspectionNarrativePictures.SetValue(i, parentMobileID)
                ElseIf i = colIdxLibItemID Then
                    ' lookup LibraryItem_ID based on picture caption and related library narrative ID
                    ceCmd.CommandText = String.Format("SELECT LibraryItem_ID from InspectionNarratives WHERE ID={0}", parentMobileID)
                    ceCmd.CommandType = CommandType.Text
                    If Not ceCmd.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libNarrID As Integer = CInt(ceCmd.ExecuteScalar)
                        ceCmd.CommandText =
                            String.Format("SELECT ID FROM LibraryNarrativePictures WHERE Caption='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Caption").ToString), libNarrID.ToString)
                        ceCmd.CommandType = CommandType.Text
                        recInspectionNarrativePictures.SetValue(i, ceCmd.ExecuteScalar)
                    Else
                        recInspectionNarrativePictures.SetValue(i, DBNull.Value)
                    End If
                Else
                    recInspectionNarrativePictures.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode the picture goes after the narrative's existing pictures.
            DetermineSortOnInsert(recInspectionNarrativePictures, "InspectionNarrativePictures", parentMobileID, "Parent_ID")
            rs.Insert(recInspectionNarrativePictures)
            InspectionNarrativePictures_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert InspectionNarrativePictures Record " & row("Caption").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the document to inspection parentMobileID. Documents link straight to the
    ''' inspection's library: LibraryDocuments is searched by name with Parent_ID equal to the
    ''' inspection's Library_ID.
    ''' </summary>
    Protected Overrides Sub InspectionDocuments_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                    parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionDocuments WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("LibraryItem_ID") Then
                    ' lookup LibraryItem_ID based on document name and related library ID
                    com.CommandText = String.Format("SELECT Library_ID from Inspections WHERE ID={0}", parentMobileID)
                    com.CommandType = CommandType.Text
                    ' An inspection with no library leaves the document unlinked.
                    If Not com.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libID As Integer = CInt(com.ExecuteScalar)
                        com.CommandText =
                            String.Format("SELECT ID FROM LibraryDocuments WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libID.ToString)
                        com.CommandType = CommandType.Text
                        rs.SetValue(i, com.ExecuteScalar)
                    Else
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The incoming Sort is restored unless appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionDocuments Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a document under inspection parentMobileID, with its library link looked up through
    ''' the inspection's Library_ID.
    ''' </summary>
    Protected Overrides Function InspectionDocuments_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionDocuments
        Dim colIdxID = recInspectionDocuments.GetOrdinal("ID")
        Dim colIdxPID = recInspectionDocuments.GetOrdinal("Parent_ID")
        Dim colIdxLibItemID = recInspectionDocuments.GetOrdinal("LibraryItem_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recInspectionDocuments.SetValue(i, parentMobileID)
                ElseIf i = colIdxLibItemID Then
                    ' lookup LibraryItem_ID based on document name and related library ID
                    ceCmd.CommandText = String.Format("SELECT Library_ID from Inspections WHERE ID={0}", parentMobileID)
                    ceCmd.CommandType = CommandType.Text
                    If Not ceCmd.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libID As Integer = CInt(ceCmd.ExecuteScalar)
                        ceCmd.CommandText =
                            String.Format("SELECT ID FROM LibraryDocuments WHERE Name='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Name").ToString), libID.ToString)
                        ceCmd.CommandType = CommandType.Text
                        recInspectionDocuments.SetValue(i, ceCmd.ExecuteScalar)
                    Else
                        recInspectionDocuments.SetValue(i, DBNull.Value)
                    End If
                Else
                    recInspectionDocuments.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode documents are numbered within the inspection and their document type,
            ' so each type keeps a separate sequence.
            DetermineSortOnInsert(recInspectionDocuments, "InspectionDocuments", parentMobileID, "Parent_ID",
                                  row("DocumentType_ID"), "DocumentType_ID")
            rs.Insert(recInspectionDocuments)
            InspectionDocuments_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert InspectionDocuments Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the contact to inspection parentMobileID through Inspection_ID. Contacts have no
    ''' library link, so everything else is copied by position.
    ''' </summary>
    Protected Overrides Sub InspectionContacts_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                   parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionContacts WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Inspection_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The incoming Sort is restored unless appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionContacts Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts an inspection contact and sets Inspection_ID from the argument rather than the row.
    ''' </summary>
    Protected Overrides Function InspectionContacts_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionContacts
        Dim colIdxID = recInspectionContacts.GetOrdinal("ID")
        Dim colIdxInspID = recInspectionContacts.GetOrdinal("Inspection_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxInspID Then
                    recInspectionContacts.SetValue(i, parentMobileID)
                Else
                    recInspectionContacts.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' Append mode groups contacts by Inspection_ID when picking the next Sort.
            DetermineSortOnInsert(recInspectionContacts, "InspectionContacts", parentMobileID, "Inspection_ID")
            rs.Insert(recInspectionContacts)
            InspectionContacts_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert InspectionContacts Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Attaches the general comment to inspection parentMobileID and finds its library comment by
    ''' Summary among the comments of the inspection's library.
    ''' </summary>
    Protected Overrides Sub InspectionGeneralComments_UpdateFromTransport(MobileID As Integer, row As DataRow,
                                                                          parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InspectionGeneralComments WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Parent_ID") Then
                    rs.SetValue(i, parentMobileID)
                ElseIf dtSchema.Rows(i).Item("ColumnName").Equals("LibraryItem_ID") Then
                    ' lookup LibraryItem_ID based on comment summary and related library ID
                    com.CommandText = String.Format("SELECT Library_ID from Inspections WHERE ID={0}", parentMobileID)
                    com.CommandType = CommandType.Text
                    ' No library on the inspection means a null link for the comment.
                    If Not com.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libID As Integer = CInt(com.ExecuteScalar)
                        com.CommandText =
                            String.Format("SELECT ID FROM LibraryGeneralComments WHERE Summary='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Summary").ToString), libID.ToString)
                        com.CommandType = CommandType.Text
                        rs.SetValue(i, com.ExecuteScalar)
                    Else
                        rs.SetValue(i, DBNull.Value)
                    End If
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The incoming Sort is restored unless appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update InspectionGeneralComments Record " & rs("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a general comment under inspection parentMobileID, matching the library comment by
    ''' Summary.
    ''' </summary>
    Protected Overrides Function InspectionGeneralComments_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInspectionGeneralComments
        Dim colIdxID = recInspectionGeneralComments.GetOrdinal("ID")
        Dim colIdxPID = recInspectionGeneralComments.GetOrdinal("Parent_ID")
        Dim colIdxLibItemID = recInspectionGeneralComments.GetOrdinal("LibraryItem_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxPID Then
                    recInspectionGeneralComments.SetValue(i, parentMobileID)
                ElseIf i = colIdxLibItemID Then
                    ' lookup LibraryItem_ID based on comment summary and related library ID
                    ceCmd.CommandText = String.Format("SELECT Library_ID from Inspections WHERE ID={0}", parentMobileID)
                    ceCmd.CommandType = CommandType.Text
                    If Not ceCmd.ExecuteScalar.Equals(DBNull.Value) Then
                        Dim libID As Integer = CInt(ceCmd.ExecuteScalar)
                        ceCmd.CommandText =
                            String.Format("SELECT ID FROM LibraryGeneralComments WHERE Summary='{0}' and Parent_ID={1}",
                                          Escape(row("LibraryItem_Summary").ToString), libID.ToString)
                        ceCmd.CommandType = CommandType.Text
                        recInspectionGeneralComments.SetValue(i, ceCmd.ExecuteScalar)
                    Else
                        recInspectionGeneralComments.SetValue(i, DBNull.Value)
                    End If
                Else
                    recInspectionGeneralComments.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode the comment goes after the inspection's existing general comments.
            DetermineSortOnInsert(recInspectionGeneralComments, "InspectionGeneralComments", parentMobileID, "Parent_ID")
            rs.Insert(recInspectionGeneralComments)
            InspectionGeneralComments_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert recInspectionGeneralComments Record " & row("Summary").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Overwrites the invoice's non-ID columns from the row. parentMobileID only names the
    ''' inspection in the failure message, and Nothing means the invoice has no inspection. Invoices
    ''' get no Sort handling.
    ''' </summary>
    Protected Overrides Sub Invoices_UpdateFromTransport(MobileID As Integer, row As DataRow, parentMobileID As Integer?)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM Invoices WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                rs.SetValue(i, row(i))
            End If
        Next

        'update
        Try
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            Dim inspName As String = "non-inspection linked invoice"
            If parentMobileID IsNot Nothing Then
                ' FindFieldByID fetches the inspection's Name, and CStr turns the raw value into
                ' text for the message.
                inspName = CStr(FindFieldByID("Inspections", "Name", parentMobileID))
            End If
            MsgBox("Failed to update Invoices Record for Inspection: " & inspName & vbNewLine &
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds an invoice and, when parentMobileID is given, points that inspection at it. Inspections
    ''' are inserted with a null Invoice_ID, so this UPDATE is what links them. For example, new
    ''' invoice 15 for inspection 40 runs UPDATE Inspections SET [Invoice_ID] = 15 WHERE ID=40.
    ''' </summary>
    Protected Overrides Function Invoices_InsertFromTransport(row As DataRow, parentMobileID As Integer?) As Integer?

        Dim rs As SqlCeResultSet = rsInvoices
        Dim colIdxID = recInvoices.GetOrdinal("ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                recInvoices.SetValue(i, row(i))
            End If
        Next

        'try to insert into the database.
        Try
            rs.Insert(recInvoices)
            ' The return value is set before the UPDATE reads it. If the UPDATE then fails, the
            ' catch reports the error and the invoice ID already assigned is still what the
            ' function returns.
            Invoices_InsertFromTransport = GetNewID()

            ' update the related Inspection with Invoice ID
            If parentMobileID IsNot Nothing Then
                Dim com As SqlCeCommand = Connection.CreateCommand
                com.CommandText = _
                    String.Format("UPDATE Inspections SET [Invoice_ID] = {0} WHERE ID={1}", Invoices_InsertFromTransport, parentMobileID)
                com.CommandType = CommandType.Text
                com.ExecuteNonQuery()
            End If

            RaiseEventItemRestored(Me)
        Catch ex As Exception
            Dim inspName As String = "non-inspection linked invoice"
            If parentMobileID IsNot Nothing Then
                inspName = CStr(FindFieldByID("Inspections", "Name", parentMobileID))
            End If
            MsgBox("Failed to insert Invoices Record for Inspection: " & inspName & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Overwrites a line item and sets Invoice_ID to parentMobileID, the invoice's ID in this
    ''' database.
    ''' </summary>
    Protected Overrides Sub InvoiceLineItems_UpdateFromTransport(MobileID As Integer, row As DataRow, parentMobileID As Integer)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM InvoiceLineItems WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("Invoice_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            ' Line items are identified in the message by Description and Cost, read from the
            ' still-open result set before Finally closes it.
            MsgBox("Failed to update InvoiceLineItems Record " & _
                   rs("Description").ToString & "," & rs("Cost").ToString & vbNewLine & _
                   "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a line item under invoice parentMobileID and returns the new identity, or Nothing on
    ''' failure.
    ''' </summary>
    Protected Overrides Function InvoiceLineItems_InsertFromTransport(row As DataRow, parentMobileID As Integer) As Integer?

        Dim rs As SqlCeResultSet = rsInvoiceLineItems
        Dim colIdxID = recInvoiceLineItems.GetOrdinal("ID")
        Dim colIdxInvoiceID = recInvoiceLineItems.GetOrdinal("Invoice_ID")

        'skip ID when importing over existing record.
        For i As Integer = 0 To rs.FieldCount - 1
            If i <> colIdxID Then
                If i = colIdxInvoiceID Then
                    recInvoiceLineItems.SetValue(i, parentMobileID)
                Else
                    recInvoiceLineItems.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            rs.Insert(recInvoiceLineItems)
            InvoiceLineItems_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert recInvoiceLineItems Record " & _
                row("Description").ToString & "," & row("Cost").ToString & vbNewLine & _
                   "Error: " & ex.Message)
        End Try

    End Function

#End Region

#Region " Update Contacts - Generic table "

    ''' <summary>
    ''' Copies every column except ID onto the stored contact. Contacts have no parent and no Sort
    ''' handling here.
    ''' </summary>
    Protected Overrides Sub Contacts_UpdateFromTransport(MobileID As Integer, row As DataRow)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM Contacts WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                rs.SetValue(i, row(i))
            End If
        Next

        'update
        Try
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update Contacts Record " & rs("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the library and inspection inserts, this opens its own TableDirect result set and
    ''' fresh record on each call and closes them in Finally, so no class-level pair is involved.
    ''' Returns the new identity, or Nothing on failure.
    ''' </summary>
    Protected Overrides Function Contacts_InsertFromTransport(row As DataRow) As Integer?

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = "Contacts"
        com.CommandType = CommandType.TableDirect
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'setup a fresh record
        Dim rec As SqlCeUpdatableRecord = rs.CreateRecord()

        'skip ID when importing.
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                rec.SetValue(i, row(i))
            End If
        Next

        'try to insert into the database.
        Try
            rs.Insert(rec)
            ' GetNewID runs before Finally closes the result set, while this insert is still the
            ' latest identity on the connection.
            Contacts_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert Contacts Record " & row("Name").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Function

#End Region

#Region " Update LookupTypes, LookupValues, NarrativeTypes - Generic tables "

    Protected Overrides Sub LookupTypes_UpdateFromTransport(row As DataRow)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        ' Lookup types are found by their Key, bound as a parameter, rather than by an ID.
        com.CommandText = "SELECT * FROM LookupTypes WHERE [Key]=@Key"
        com.Parameters.AddWithValue("@Key", row("Key"))
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'update entire row since ID is not being used.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            ' Every column is overwritten position by position, Key included, so the row's first
            ' column lines up with the table's first column.
            rs.SetValue(i, row(i))
        Next

        'update
        Try
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LookupTypes Record " & rs("Key").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the Key held in the record instead of an identity. The key is read after the Try, so
    ''' it is returned even when the insert failed and only a message was shown. The result set and
    ''' command are closed before returning.
    ''' </summary>
    Protected Overrides Function LookupTypes_InsertFromTransport(row As DataRow) As Object

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = "LookupTypes"
        com.CommandType = CommandType.TableDirect
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'setup a fresh record
        Dim rec As SqlCeUpdatableRecord = rs.CreateRecord()

        'copy entire row since ID is not being used.
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            rec.SetValue(i, row(i))
        Next

        'try to insert into the database.
        Try
            rs.Insert(rec)
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LookupTypes Record " & row("Key").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        End Try

        Dim key As Object = rec("Key")
        rs.Close()
        com.Dispose()
        Return key

    End Function

    ''' <summary>
    ''' LookupType_ID is set from parentMobileID, an Object, which matches
    ''' LookupTypes_InsertFromTransport returning a key rather than an integer ID. Sort follows the
    ''' import action.
    ''' </summary>
    Protected Overrides Sub LookupValues_UpdateFromTransport(MobileID As Integer, row As DataRow, parentMobileID As Object)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM LookupValues WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID and Sort when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") AndAlso
               Not dtSchema.Rows(i).Item("ColumnName").Equals("Sort") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("LookupType_ID") Then
                    rs.SetValue(i, parentMobileID)
                Else
                    rs.SetValue(i, row(i))
                End If
            End If
        Next

        'update
        Try
            ' The incoming Sort is restored unless appending.
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update LookupValues Record " & rs("Value").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Opens its own result set and record per call, sets LookupType_ID from parentMobileID, and
    ''' returns the new identity or Nothing.
    ''' </summary>
    Protected Overrides Function LookupValues_InsertFromTransport(row As DataRow, parentMobileID As Object) As Integer?

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = "LookupValues"
        com.CommandType = CommandType.TableDirect
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'setup a fresh record
        Dim rec As SqlCeUpdatableRecord = rs.CreateRecord()

        'skip ID when importing.
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                If dtSchema.Rows(i).Item("ColumnName").Equals("LookupType_ID") Then
                    rec.SetValue(i, parentMobileID)
                Else
                    rec.SetValue(i, row(i))
                End If
            End If
        Next

        'try to insert into the database.
        Try
            ' In Append mode Sort is one more than the highest Sort among rows whose
            ' LookupType_Key equals parentMobileID, compared as a quoted string.
            DetermineSortOnInsert(rec, "LookupValues", parentMobileID, "LookupType_Key")
            rs.Insert(rec)
            LookupValues_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert LookupValues Record " & row("Value").ToString & vbNewLine & _
                       "Error: " & ex.Message)
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Copies every column except ID, Sort included, so Sort ends up with the incoming value
    ''' whatever the import mode.
    ''' </summary>
    Protected Overrides Sub NarrativeTypes_UpdateFromTransport(MobileID As Integer, row As DataRow)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM NarrativeTypes WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                rs.SetValue(i, row(i))
            End If
        Next

        'update
        Try
            DetermineSortOnUpdate(rs, row("Sort"))
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update NarrativeTypes Record " & rs("NarrativeType").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' In Append mode Sort is numbered across the whole table, because no parent column is passed.
    ''' A failed insert returns -1 instead of Nothing.
    ''' </summary>
    Protected Overrides Function NarrativeTypes_InsertFromTransport(row As DataRow) As Integer?

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = "NarrativeTypes"
        com.CommandType = CommandType.TableDirect
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'setup a fresh record
        Dim rec As SqlCeUpdatableRecord = rs.CreateRecord()

        'skip ID when importing.
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                rec.SetValue(i, row(i))
            End If
        Next

        'try to insert into the database.
        Try
            DetermineSortOnInsert(rec, "NarrativeTypes")
            rs.Insert(rec)
            NarrativeTypes_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert NarrativeTypes Record " & row("NarrativeType").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            ' Finally still closes the set and the command after this Return.
            Return -1
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Function

#End Region

#Region " CompanyInfo Table "

    ''' <summary>
    ''' Overwrites the stored company record's non-ID columns by position. Company data has no
    ''' parent and no Sort.
    ''' </summary>
    Protected Overrides Sub CompanyInfo_UpdateFromTransport(MobileID As Integer, row As DataRow)

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = String.Format("SELECT * FROM CompanyInfo WHERE ID={0}", MobileID)
        com.CommandType = CommandType.Text
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'skip ID when importing over existing record.
        rs.Read()
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                rs.SetValue(i, row(i))
            End If
        Next

        'update
        Try
            rs.Update()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to update CompanyInfo Record " & rs("CompanyName").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Exit Sub
        Finally
            rs.Close()
            com.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts company information through a per-call result set and returns the new identity, or
    ''' -1 when the insert throws.
    ''' </summary>
    Protected Overrides Function CompanyInfo_InsertFromTransport(row As DataRow) As Integer?

        'create command and result set.
        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = "CompanyInfo"
        com.CommandType = CommandType.TableDirect
        Dim rs As SqlCeResultSet = com.ExecuteResultSet(ResultSetOptions.Scrollable + ResultSetOptions.Updatable)

        'setup a fresh record
        Dim rec As SqlCeUpdatableRecord = rs.CreateRecord()

        'skip ID when importing.
        Dim dtSchema As DataTable = rs.GetSchemaTable
        For i As Integer = 0 To rs.FieldCount - 1
            If Not dtSchema.Rows(i).Item("ColumnName").Equals("ID") Then
                rec.SetValue(i, row(i))
            End If
        Next

        'try to insert into the database.
        Try
            rs.Insert(rec)
            CompanyInfo_InsertFromTransport = GetNewID()
            RaiseEventItemRestored(Me)
        Catch ex As Exception
            MsgBox("Failed to insert CompanyInfo Record " & row("CompanyName").ToString & vbNewLine & _
                       "Error: " & ex.Message)
            Return -1
        End Try

    End Function

#End Region


#Region " Inspection History Table "

    ''' <summary>
    ''' Inspection history is not kept here, so updates only show a message.
    ''' </summary>
    Protected Overrides Sub InspectionHistory_UpdateFromTransport(myID As Integer, row As DataRow)
        MsgBox("TransportMobile.vb::InspectionHistory updates not supported.")
    End Sub

    ''' <summary>
    ''' Returns Nothing after the message, so no new ID is reported.
    ''' </summary>
    Protected Overrides Function InspectionHistory_InsertFromTransport(row As DataRow) As Integer?
        MsgBox("TransportMobile.vb::InspectionHistory inserts not supported.")
    End Function

#End Region

#Region " Delete Library and Inspection "

    Protected Overrides Sub DeleteLibraryFromDB(libraryName As String)
        MsgBox("Fix ME DeleteLibraryFromDB")
    End Sub

#Region " Sync Delete Children Items "

    ''' <summary>
    ''' Syncs any delete items from the database deleted from desktop when current importing table has been refreshed.
    ''' Selects out all ID items for the table and parent, compares them with all IDs of table and parent that are 
    ''' imported and then deletes the items that are not imported that exist in the database.
    ''' </summary>
    ''' <param name="currentChildTableName">The table that was imported and is having its items compared for deletions.</param>
    ''' <param name="IDsImported">The IDs of the records that were imported and are current.</param>
    ''' <param name="parentID">The Parent of the current child table.</param>
    Protected Overrides Sub SyncDeletedItems(currentChildTableName As String, IDsImported As ArrayList, parentID As Object)

        ' Passes a command on this connection and an unset reader variable to the base-class
        ' overload, which then does its work against this database.
        Dim com As SqlCeCommand = Connection.CreateCommand
        Dim dr As SqlCeDataReader = Nothing

        Me.SyncDeletedItems(com, dr, currentChildTableName, IDsImported, parentID)

    End Sub

#End Region

#End Region

#Region " Support Methods "

    Private Function GetNewID() As Integer

        Dim com As SqlCeCommand = Connection.CreateCommand
        com.CommandText = "SELECT @@IDENTITY"
        com.CommandType = CommandType.Text
        Return CInt(com.ExecuteScalar)

    End Function

    ''' <summary>
    ''' Computes a Sort only in Append mode. In the other modes the record keeps the Sort already
    ''' copied from the incoming row. The optional arguments go straight to RecalculateSort and
    ''' select the group of siblings.
    ''' </summary>
    Private Sub DetermineSortOnInsert(ByRef rec As SqlCeUpdatableRecord, tableName As String, Optional parentMobileID As Object = Nothing,
                                      Optional parentColumnName As String = Nothing, Optional secondaryColumnID As Integer = -1,
                                      Optional secondaryColumnName As String = Nothing)

        If currentImportInfo.ImportAction = ImportActionEnum.Append Then
            'handle new record due to Append
            rec.SetValue(rec.GetOrdinal("Sort"), RecalculateSort(tableName, parentMobileID, parentColumnName, secondaryColumnID, secondaryColumnName))
        End If

    End Sub

    ''' <summary>
    ''' The update counterpart. Outside Append mode the row's original Sort is restored, and Append
    ''' leaves the stored Sort alone because the update loops skip that column. restoredSortVal is
    ''' an Integer, so the incoming Sort is converted at the call.
    ''' </summary>
    Private Sub DetermineSortOnUpdate(ByRef rs As SqlCeResultSet, restoredSortVal As Integer)

        If currentImportInfo.ImportAction <> ImportActionEnum.Append Then
            'handle existing record due to Normal or Overwrite with previous Sort value if applicable
            rs.SetValue(rs.GetOrdinal("Sort"), restoredSortVal)
        End If

    End Sub

    ''' <summary>
    ''' Computes the next Sort number within a group of siblings. For example, InspectionDocuments
    ''' with parent 12 and type 3 builds Select COALESCE(MAX(Sort), 0) + 1 From InspectionDocuments
    ''' Where Parent_ID='12' and DocumentType_ID='3'. With no such rows, COALESCE turns the missing
    ''' maximum into 0 and the result is 1.
    ''' </summary>
    Private Function RecalculateSort(tableName As String, Optional parentMobileID As Object = Nothing,
                                     Optional parentColumnName As String = Nothing, Optional secondaryColumnID As Integer = -1,
                                     Optional secondaryColumnName As String = Nothing) As Integer

        ' Uses the shared ceCmd, replacing whatever text it last held.
        ceCmd.CommandText = String.Format("Select COALESCE(MAX(Sort), 0) + 1 From {0}", tableName)
        If parentColumnName IsNot Nothing Then
            ' The parent value is written as a quoted string whatever its type, so the comparison
            ' depends on the engine converting it to the column's type.
            ceCmd.CommandText &= String.Format(" Where {0}='{1}'", parentColumnName, parentMobileID.ToString)
        End If
        ' The secondary clause starts with and, so it needs the parent clause in front of it. Give
        ' a secondary column only together with a parent column.
        If secondaryColumnName IsNot Nothing Then
            ceCmd.CommandText &= String.Format(" and {0}='{1}'", secondaryColumnName, secondaryColumnID.ToString)
        End If
        ceCmd.CommandType = CommandType.Text

        ' CInt converts the scalar, which COALESCE keeps from being null.
        Return CInt(ceCmd.ExecuteScalar)

    End Function

#End Region


End Class
