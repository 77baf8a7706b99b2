Option Compare Text
Option Strict Off
Option Explicit On

Namespace DAL
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("InspectionAccess"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.CLSCompliant(true)>  _
Partial Public Class InspectionAccess
    Inherits Global.System.Data.DataSet
    
    Private tableInspectionGeneralComments As InspectionGeneralCommentsDataTable
    
    Private tableInspectionContacts As InspectionContactsDataTable
    
    Private tableInspectionDocuments As InspectionDocumentsDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("InspectionGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionGeneralCommentsDataTable(ds.Tables("InspectionGeneralComments")))
            End If
            If (Not (ds.Tables("InspectionContacts")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionContactsDataTable(ds.Tables("InspectionContacts")))
            End If
            If (Not (ds.Tables("InspectionDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionDocumentsDataTable(ds.Tables("InspectionDocuments")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InspectionGeneralComments() As InspectionGeneralCommentsDataTable
        Get
            Return Me.tableInspectionGeneralComments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InspectionContacts() As InspectionContactsDataTable
        Get
            Return Me.tableInspectionContacts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InspectionDocuments() As InspectionDocumentsDataTable
        Get
            Return Me.tableInspectionDocuments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As InspectionAccess = CType(MyBase.Clone,InspectionAccess)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("InspectionGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionGeneralCommentsDataTable(ds.Tables("InspectionGeneralComments")))
            End If
            If (Not (ds.Tables("InspectionContacts")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionContactsDataTable(ds.Tables("InspectionContacts")))
            End If
            If (Not (ds.Tables("InspectionDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionDocumentsDataTable(ds.Tables("InspectionDocuments")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableInspectionGeneralComments = CType(MyBase.Tables("InspectionGeneralComments"),InspectionGeneralCommentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionGeneralComments) Is Nothing) Then
                Me.tableInspectionGeneralComments.InitVars
            End If
        End If
        Me.tableInspectionContacts = CType(MyBase.Tables("InspectionContacts"),InspectionContactsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionContacts) Is Nothing) Then
                Me.tableInspectionContacts.InitVars
            End If
        End If
        Me.tableInspectionDocuments = CType(MyBase.Tables("InspectionDocuments"),InspectionDocumentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionDocuments) Is Nothing) Then
                Me.tableInspectionDocuments.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "InspectionAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/_InspectionAccess.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableInspectionGeneralComments = New InspectionGeneralCommentsDataTable()
        MyBase.Tables.Add(Me.tableInspectionGeneralComments)
        Me.tableInspectionContacts = New InspectionContactsDataTable()
        MyBase.Tables.Add(Me.tableInspectionContacts)
        Me.tableInspectionDocuments = New InspectionDocumentsDataTable()
        MyBase.Tables.Add(Me.tableInspectionDocuments)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionGeneralComments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionContacts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionDocuments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As InspectionAccess = New InspectionAccess()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub InspectionGeneralCommentsRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionGeneralCommentsRowChangeEvent)
    
    Public Delegate Sub InspectionContactsRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionContactsRowChangeEvent)
    
    Public Delegate Sub InspectionDocumentsRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionDocumentsRowChangeEvent)
    
    <Global.System.CLSCompliant(true)>  _
    Public MustInherit Class InspectionDocumentsCollectionBase(Of InspectionsRow As Global.System.Data.DataRow)
        Inherits DorraNex.Common.DAL.Collections.IVDocumentsCollection(Of InspectionDocumentsDataTable, InspectionDocumentsRow, InspectionAccessTableAdapters.InspectionDocumentsTableAdapter)
        
        Public Sub New(ByVal DocumentType As Enums.DocumentType)
               MyBase.New(DocumentType, "Inspection " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.Singular), "Inspection " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.Plural), "Inspection " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.UpperSingular), "Inspection " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.UpperPlural))
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As Global.System.Data.DataRow
            Dim NewRow As InspectionDocumentsRow = MyBase.CreateNewRow_Implementation
            With NewRow
                .Parent_ID = Me.ParentID
                .DocumentType_ID = Me.DocumentType
                .ContentType_ID = Enums.ContentType.UnknownContentType
            End With
            Return NewRow
        End Function
    End Class
    
    Public Class InspectionGeneralCommentsCollection
        Inherits DorraNex.Common.DAL.Collections.IVTypedChildCollection(Of InspectionGeneralCommentsDataTable, InspectionGeneralCommentsRow, InspectionAccessTableAdapters.InspectionGeneralCommentsTableAdapter)
        
        Public Sub New()
            MyBase.New("General Comment", "General Comments", "General Comment's", "InspectionGeneralComment")
        End Sub
        
        Public Sub New(ByVal InspectionID As Integer)
            Me.New
            MyBase.LoadByID(InspectionID)
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As Global.System.Data.DataRow
            Dim NewRow As InspectionGeneralCommentsRow = MyBase.CreateNewRow_Implementation
            NewRow.Parent_ID = Me.ParentID
            NewRow.Selected = true
            Return NewRow
        End Function
    End Class
    
    Public Class InspectionContactsCollection
        Inherits DorraNex.Common.DAL.Collections.IVTypedChildCollection(Of InspectionContactsDataTable, InspectionContactsRow, InspectionAccessTableAdapters.InspectionContactsTableAdapter)
        
        Public Sub New(ByVal ParentID As Integer)
            Me.New
            MyBase.LoadByID(ParentID, Enums.IDTypeEnum.Parent)
        End Sub
        
        Public Sub New()
            MyBase.New("Inspection Contact", "Inspection Contacts", "Inspection Contact's", "InspectionContacts")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As Global.System.Data.DataRow
            Dim NewRow As InspectionContactsRow = CType(MyBase.CreateNewRow_Implementation,InspectionContactsRow)
            NewRow.Inspection_ID = Me.ParentID
            Return NewRow
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionGeneralCommentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnParent_ID As Global.System.Data.DataColumn
        
        Private columnLibraryItem_ID As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnSelected As Global.System.Data.DataColumn
        
        Private columnSummary As Global.System.Data.DataColumn
        
        Private columnFullText As Global.System.Data.DataColumn
        
        Private columnSyncLibrary As Global.System.Data.DataColumn
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InspectionGeneralComments"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Parent_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParent_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryItem_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryItem_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelected
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SummaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSummary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FullTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SyncLibraryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyncLibrary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As InspectionGeneralCommentsRow
            Get
                Return CType(Me.Rows(index),InspectionGeneralCommentsRow)
            End Get
        End Property
        
        Public Event InspectionGeneralCommentsRowChanging As InspectionGeneralCommentsRowChangeEventHandler
        
        Public Event InspectionGeneralCommentsRowChanged As InspectionGeneralCommentsRowChangeEventHandler
        
        Public Event InspectionGeneralCommentsRowDeleting As InspectionGeneralCommentsRowChangeEventHandler
        
        Public Event InspectionGeneralCommentsRowDeleted As InspectionGeneralCommentsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInspectionGeneralCommentsRow(ByVal row As InspectionGeneralCommentsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInspectionGeneralCommentsRow(ByVal Parent_ID As Integer, ByVal LibraryItem_ID As Integer, ByVal Sort As Integer, ByVal Selected As Boolean, ByVal Summary As String, ByVal FullText As String, ByVal SyncLibrary As Boolean, ByVal VirtualColumnsXML As String) As InspectionGeneralCommentsRow
            Dim rowInspectionGeneralCommentsRow As InspectionGeneralCommentsRow = CType(Me.NewRow,InspectionGeneralCommentsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Parent_ID, LibraryItem_ID, Sort, Selected, Summary, FullText, SyncLibrary, VirtualColumnsXML}
            rowInspectionGeneralCommentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionGeneralCommentsRow)
            Return rowInspectionGeneralCommentsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InspectionGeneralCommentsRow
            Return CType(Me.Rows.Find(New Object () {ID}),InspectionGeneralCommentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionGeneralCommentsDataTable = CType(MyBase.Clone,InspectionGeneralCommentsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InspectionGeneralCommentsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnLibraryItem_ID = MyBase.Columns("LibraryItem_ID")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnSelected = MyBase.Columns("Selected")
            Me.columnSummary = MyBase.Columns("Summary")
            Me.columnFullText = MyBase.Columns("FullText")
            Me.columnSyncLibrary = MyBase.Columns("SyncLibrary")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnParent_ID = New Global.System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnLibraryItem_ID = New Global.System.Data.DataColumn("LibraryItem_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryItem_ID)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnSelected = New Global.System.Data.DataColumn("Selected", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelected)
            Me.columnSummary = New Global.System.Data.DataColumn("Summary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSummary)
            Me.columnFullText = New Global.System.Data.DataColumn("FullText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullText)
            Me.columnSyncLibrary = New Global.System.Data.DataColumn("SyncLibrary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyncLibrary)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnParent_ID.AllowDBNull = false
            Me.columnSort.AllowDBNull = false
            Me.columnSelected.AllowDBNull = false
            Me.columnSelected.DefaultValue = false
            Me.columnSummary.AllowDBNull = false
            Me.columnSummary.DefaultValue = CType("",String)
            Me.columnSummary.MaxLength = 256
            Me.columnFullText.AllowDBNull = false
            Me.columnFullText.DefaultValue = CType("",String)
            Me.columnFullText.MaxLength = 2147483647
            Me.columnSyncLibrary.AllowDBNull = false
            Me.columnSyncLibrary.DefaultValue = false
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInspectionGeneralCommentsRow() As InspectionGeneralCommentsRow
            Return CType(Me.NewRow,InspectionGeneralCommentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionGeneralCommentsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionGeneralCommentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InspectionGeneralCommentsRowChangedEvent) Is Nothing) Then
                RaiseEvent InspectionGeneralCommentsRowChanged(Me, New InspectionGeneralCommentsRowChangeEvent(CType(e.Row,InspectionGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InspectionGeneralCommentsRowChangingEvent) Is Nothing) Then
                RaiseEvent InspectionGeneralCommentsRowChanging(Me, New InspectionGeneralCommentsRowChangeEvent(CType(e.Row,InspectionGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InspectionGeneralCommentsRowDeletedEvent) Is Nothing) Then
                RaiseEvent InspectionGeneralCommentsRowDeleted(Me, New InspectionGeneralCommentsRowChangeEvent(CType(e.Row,InspectionGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InspectionGeneralCommentsRowDeletingEvent) Is Nothing) Then
                RaiseEvent InspectionGeneralCommentsRowDeleting(Me, New InspectionGeneralCommentsRowChangeEvent(CType(e.Row,InspectionGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInspectionGeneralCommentsRow(ByVal row As InspectionGeneralCommentsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InspectionAccess = New InspectionAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "InspectionGeneralCommentsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionGeneralCommentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionGeneralComments As InspectionGeneralCommentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionGeneralComments = CType(Me.Table,InspectionGeneralCommentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionGeneralComments.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionGeneralComments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected() As Boolean
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.SelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.SelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Summary() As String
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.SummaryColumn),String)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullText() As String
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.FullTextColumn),String)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.FullTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SyncLibrary() As Boolean
            Get
                Return CType(Me(Me.tableInspectionGeneralComments.SyncLibraryColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.SyncLibraryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionGeneralComments.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionGeneralComments.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionGeneralComments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return Me.Summary
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionContactsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnInspection_ID As Global.System.Data.DataColumn
        
        Private columnContactType As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnPhotoData As Global.System.Data.DataColumn
        
        Private columnIsClientRepresentative As Global.System.Data.DataColumn
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        Private columnJobTitle As Global.System.Data.DataColumn
        
        Private columnAddressStreet As Global.System.Data.DataColumn
        
        Private columnAddressCity As Global.System.Data.DataColumn
        
        Private columnAddressState As Global.System.Data.DataColumn
        
        Private columnAddressZip As Global.System.Data.DataColumn
        
        Private columnPhoneBusiness As Global.System.Data.DataColumn
        
        Private columnPhoneHome As Global.System.Data.DataColumn
        
        Private columnPhoneMobile As Global.System.Data.DataColumn
        
        Private columnPhoneFax As Global.System.Data.DataColumn
        
        Private columnPhoneOther As Global.System.Data.DataColumn
        
        Private columnEmail1 As Global.System.Data.DataColumn
        
        Private columnEmail2 As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InspectionContacts"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Inspection_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspection_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhotoDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhotoData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsClientRepresentativeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsClientRepresentative
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JobTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneBusinessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneHomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneHome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneMobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneMobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneOtherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneOther
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Email1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Email2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As InspectionContactsRow
            Get
                Return CType(Me.Rows(index),InspectionContactsRow)
            End Get
        End Property
        
        Public Event InspectionContactsRowChanging As InspectionContactsRowChangeEventHandler
        
        Public Event InspectionContactsRowChanged As InspectionContactsRowChangeEventHandler
        
        Public Event InspectionContactsRowDeleting As InspectionContactsRowChangeEventHandler
        
        Public Event InspectionContactsRowDeleted As InspectionContactsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInspectionContactsRow(ByVal row As InspectionContactsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInspectionContactsRow(ByVal Inspection_ID As Integer, ByVal ContactType As String, ByVal Name As String, ByVal Company As String, ByVal PhotoData() As Byte, ByVal IsClientRepresentative As Boolean, ByVal VirtualColumnsXML As String, ByVal JobTitle As String, ByVal AddressStreet As String, ByVal AddressCity As String, ByVal AddressState As String, ByVal AddressZip As String, ByVal PhoneBusiness As String, ByVal PhoneHome As String, ByVal PhoneMobile As String, ByVal PhoneFax As String, ByVal PhoneOther As String, ByVal Email1 As String, ByVal Email2 As String, ByVal Notes As String, ByVal Sort As Integer) As InspectionContactsRow
            Dim rowInspectionContactsRow As InspectionContactsRow = CType(Me.NewRow,InspectionContactsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Inspection_ID, ContactType, Name, Company, PhotoData, IsClientRepresentative, VirtualColumnsXML, JobTitle, AddressStreet, AddressCity, AddressState, AddressZip, PhoneBusiness, PhoneHome, PhoneMobile, PhoneFax, PhoneOther, Email1, Email2, Notes, Sort}
            rowInspectionContactsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionContactsRow)
            Return rowInspectionContactsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InspectionContactsRow
            Return CType(Me.Rows.Find(New Object () {ID}),InspectionContactsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionContactsDataTable = CType(MyBase.Clone,InspectionContactsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InspectionContactsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnInspection_ID = MyBase.Columns("Inspection_ID")
            Me.columnContactType = MyBase.Columns("ContactType")
            Me.columnName = MyBase.Columns("Name")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnPhotoData = MyBase.Columns("PhotoData")
            Me.columnIsClientRepresentative = MyBase.Columns("IsClientRepresentative")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
            Me.columnJobTitle = MyBase.Columns("JobTitle")
            Me.columnAddressStreet = MyBase.Columns("AddressStreet")
            Me.columnAddressCity = MyBase.Columns("AddressCity")
            Me.columnAddressState = MyBase.Columns("AddressState")
            Me.columnAddressZip = MyBase.Columns("AddressZip")
            Me.columnPhoneBusiness = MyBase.Columns("PhoneBusiness")
            Me.columnPhoneHome = MyBase.Columns("PhoneHome")
            Me.columnPhoneMobile = MyBase.Columns("PhoneMobile")
            Me.columnPhoneFax = MyBase.Columns("PhoneFax")
            Me.columnPhoneOther = MyBase.Columns("PhoneOther")
            Me.columnEmail1 = MyBase.Columns("Email1")
            Me.columnEmail2 = MyBase.Columns("Email2")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnSort = MyBase.Columns("Sort")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnInspection_ID = New Global.System.Data.DataColumn("Inspection_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInspection_ID)
            Me.columnContactType = New Global.System.Data.DataColumn("ContactType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactType)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnPhotoData = New Global.System.Data.DataColumn("PhotoData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhotoData)
            Me.columnIsClientRepresentative = New Global.System.Data.DataColumn("IsClientRepresentative", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsClientRepresentative)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.columnJobTitle = New Global.System.Data.DataColumn("JobTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobTitle)
            Me.columnAddressStreet = New Global.System.Data.DataColumn("AddressStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressStreet)
            Me.columnAddressCity = New Global.System.Data.DataColumn("AddressCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressCity)
            Me.columnAddressState = New Global.System.Data.DataColumn("AddressState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressState)
            Me.columnAddressZip = New Global.System.Data.DataColumn("AddressZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressZip)
            Me.columnPhoneBusiness = New Global.System.Data.DataColumn("PhoneBusiness", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneBusiness)
            Me.columnPhoneHome = New Global.System.Data.DataColumn("PhoneHome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneHome)
            Me.columnPhoneMobile = New Global.System.Data.DataColumn("PhoneMobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneMobile)
            Me.columnPhoneFax = New Global.System.Data.DataColumn("PhoneFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneFax)
            Me.columnPhoneOther = New Global.System.Data.DataColumn("PhoneOther", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneOther)
            Me.columnEmail1 = New Global.System.Data.DataColumn("Email1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail1)
            Me.columnEmail2 = New Global.System.Data.DataColumn("Email2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail2)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnInspection_ID.AllowDBNull = false
            Me.columnContactType.AllowDBNull = false
            Me.columnContactType.MaxLength = 64
            Me.columnName.DefaultValue = CType("",String)
            Me.columnName.MaxLength = 128
            Me.columnCompany.DefaultValue = CType("",String)
            Me.columnCompany.MaxLength = 128
            Me.columnIsClientRepresentative.AllowDBNull = false
            Me.columnIsClientRepresentative.DefaultValue = false
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
            Me.columnJobTitle.DefaultValue = CType("",String)
            Me.columnJobTitle.MaxLength = 128
            Me.columnAddressStreet.DefaultValue = CType("",String)
            Me.columnAddressStreet.MaxLength = 128
            Me.columnAddressCity.DefaultValue = CType("",String)
            Me.columnAddressCity.MaxLength = 64
            Me.columnAddressState.DefaultValue = CType("",String)
            Me.columnAddressState.MaxLength = 32
            Me.columnAddressZip.DefaultValue = CType("",String)
            Me.columnAddressZip.MaxLength = 16
            Me.columnPhoneBusiness.DefaultValue = CType("",String)
            Me.columnPhoneBusiness.MaxLength = 32
            Me.columnPhoneHome.DefaultValue = CType("",String)
            Me.columnPhoneHome.MaxLength = 32
            Me.columnPhoneMobile.DefaultValue = CType("",String)
            Me.columnPhoneMobile.MaxLength = 32
            Me.columnPhoneFax.DefaultValue = CType("",String)
            Me.columnPhoneFax.MaxLength = 32
            Me.columnPhoneOther.DefaultValue = CType("",String)
            Me.columnPhoneOther.MaxLength = 32
            Me.columnEmail1.DefaultValue = CType("",String)
            Me.columnEmail1.MaxLength = 128
            Me.columnEmail2.DefaultValue = CType("",String)
            Me.columnEmail2.MaxLength = 128
            Me.columnNotes.DefaultValue = CType("",String)
            Me.columnNotes.MaxLength = 2147483647
            Me.columnSort.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInspectionContactsRow() As InspectionContactsRow
            Return CType(Me.NewRow,InspectionContactsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionContactsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionContactsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InspectionContactsRowChangedEvent) Is Nothing) Then
                RaiseEvent InspectionContactsRowChanged(Me, New InspectionContactsRowChangeEvent(CType(e.Row,InspectionContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InspectionContactsRowChangingEvent) Is Nothing) Then
                RaiseEvent InspectionContactsRowChanging(Me, New InspectionContactsRowChangeEvent(CType(e.Row,InspectionContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InspectionContactsRowDeletedEvent) Is Nothing) Then
                RaiseEvent InspectionContactsRowDeleted(Me, New InspectionContactsRowChangeEvent(CType(e.Row,InspectionContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InspectionContactsRowDeletingEvent) Is Nothing) Then
                RaiseEvent InspectionContactsRowDeleting(Me, New InspectionContactsRowChangeEvent(CType(e.Row,InspectionContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInspectionContactsRow(ByVal row As InspectionContactsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InspectionAccess = New InspectionAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "InspectionContactsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionContactsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionContacts As InspectionContactsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionContacts = CType(Me.Table,InspectionContactsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionContacts.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionContacts.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inspection_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionContacts.Inspection_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionContacts.Inspection_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactType() As String
            Get
                Return CType(Me(Me.tableInspectionContacts.ContactTypeColumn),String)
            End Get
            Set
                Me(Me.tableInspectionContacts.ContactTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                If Me.IsNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.NameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                If Me.IsCompanyNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.CompanyColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhotoData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInspectionContacts.PhotoDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhotoData' in table 'InspectionContacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionContacts.PhotoDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsClientRepresentative() As Boolean
            Get
                Return CType(Me(Me.tableInspectionContacts.IsClientRepresentativeColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionContacts.IsClientRepresentativeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JobTitle() As String
            Get
                If Me.IsJobTitleNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.JobTitleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.JobTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressStreet() As String
            Get
                If Me.IsAddressStreetNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.AddressStreetColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.AddressStreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressCity() As String
            Get
                If Me.IsAddressCityNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.AddressCityColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.AddressCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressState() As String
            Get
                If Me.IsAddressStateNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.AddressStateColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.AddressStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressZip() As String
            Get
                If Me.IsAddressZipNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.AddressZipColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.AddressZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneBusiness() As String
            Get
                If Me.IsPhoneBusinessNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.PhoneBusinessColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.PhoneBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneHome() As String
            Get
                If Me.IsPhoneHomeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.PhoneHomeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.PhoneHomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneMobile() As String
            Get
                If Me.IsPhoneMobileNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.PhoneMobileColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.PhoneMobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneFax() As String
            Get
                If Me.IsPhoneFaxNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.PhoneFaxColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.PhoneFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneOther() As String
            Get
                If Me.IsPhoneOtherNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.PhoneOtherColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.PhoneOtherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email1() As String
            Get
                If Me.IsEmail1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.Email1Column),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.Email1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email2() As String
            Get
                If Me.IsEmail2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.Email2Column),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.Email2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionContacts.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionContacts.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionContacts.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionContacts.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableInspectionContacts.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tableInspectionContacts.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhotoDataNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.PhotoDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhotoDataNull()
            Me(Me.tableInspectionContacts.PhotoDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionContacts.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJobTitleNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.JobTitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJobTitleNull()
            Me(Me.tableInspectionContacts.JobTitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressStreetNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.AddressStreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressStreetNull()
            Me(Me.tableInspectionContacts.AddressStreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressCityNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.AddressCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressCityNull()
            Me(Me.tableInspectionContacts.AddressCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressStateNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.AddressStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressStateNull()
            Me(Me.tableInspectionContacts.AddressStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressZipNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.AddressZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressZipNull()
            Me(Me.tableInspectionContacts.AddressZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneBusinessNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.PhoneBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneBusinessNull()
            Me(Me.tableInspectionContacts.PhoneBusinessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneHomeNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.PhoneHomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneHomeNull()
            Me(Me.tableInspectionContacts.PhoneHomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneMobileNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.PhoneMobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneMobileNull()
            Me(Me.tableInspectionContacts.PhoneMobileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneFaxNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.PhoneFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneFaxNull()
            Me(Me.tableInspectionContacts.PhoneFaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneOtherNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.PhoneOtherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneOtherNull()
            Me(Me.tableInspectionContacts.PhoneOtherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmail1Null() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.Email1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmail1Null()
            Me(Me.tableInspectionContacts.Email1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmail2Null() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.Email2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmail2Null()
            Me(Me.tableInspectionContacts.Email2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInspectionContacts.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableInspectionContacts.NotesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionDocumentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnParent_ID As Global.System.Data.DataColumn
        
        Private columnDocumentType_ID As Global.System.Data.DataColumn
        
        Private columnContentType_ID As Global.System.Data.DataColumn
        
        Private columnLibraryItem_ID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnContent As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnSyncLibrary As Global.System.Data.DataColumn
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InspectionDocuments"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Parent_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParent_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DocumentType_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentType_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContentType_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentType_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryItem_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLibraryItem_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SyncLibraryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSyncLibrary
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As InspectionDocumentsRow
            Get
                Return CType(Me.Rows(index),InspectionDocumentsRow)
            End Get
        End Property
        
        Public Event InspectionDocumentsRowChanging As InspectionDocumentsRowChangeEventHandler
        
        Public Event InspectionDocumentsRowChanged As InspectionDocumentsRowChangeEventHandler
        
        Public Event InspectionDocumentsRowDeleting As InspectionDocumentsRowChangeEventHandler
        
        Public Event InspectionDocumentsRowDeleted As InspectionDocumentsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInspectionDocumentsRow(ByVal row As InspectionDocumentsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInspectionDocumentsRow(ByVal Parent_ID As Integer, ByVal DocumentType_ID As Integer, ByVal ContentType_ID As Integer, ByVal LibraryItem_ID As Integer, ByVal Name As String, ByVal Content As String, ByVal Sort As Integer, ByVal SyncLibrary As Boolean, ByVal VirtualColumnsXML As String) As InspectionDocumentsRow
            Dim rowInspectionDocumentsRow As InspectionDocumentsRow = CType(Me.NewRow,InspectionDocumentsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Parent_ID, DocumentType_ID, ContentType_ID, LibraryItem_ID, Name, Content, Sort, SyncLibrary, VirtualColumnsXML}
            rowInspectionDocumentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionDocumentsRow)
            Return rowInspectionDocumentsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InspectionDocumentsRow
            Return CType(Me.Rows.Find(New Object () {ID}),InspectionDocumentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionDocumentsDataTable = CType(MyBase.Clone,InspectionDocumentsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InspectionDocumentsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnDocumentType_ID = MyBase.Columns("DocumentType_ID")
            Me.columnContentType_ID = MyBase.Columns("ContentType_ID")
            Me.columnLibraryItem_ID = MyBase.Columns("LibraryItem_ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnContent = MyBase.Columns("Content")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnSyncLibrary = MyBase.Columns("SyncLibrary")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnParent_ID = New Global.System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnDocumentType_ID = New Global.System.Data.DataColumn("DocumentType_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentType_ID)
            Me.columnContentType_ID = New Global.System.Data.DataColumn("ContentType_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContentType_ID)
            Me.columnLibraryItem_ID = New Global.System.Data.DataColumn("LibraryItem_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLibraryItem_ID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnContent = New Global.System.Data.DataColumn("Content", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContent)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnSyncLibrary = New Global.System.Data.DataColumn("SyncLibrary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSyncLibrary)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnParent_ID.AllowDBNull = false
            Me.columnDocumentType_ID.AllowDBNull = false
            Me.columnContentType_ID.AllowDBNull = false
            Me.columnName.AllowDBNull = false
            Me.columnName.DefaultValue = CType("",String)
            Me.columnName.MaxLength = 128
            Me.columnContent.AllowDBNull = false
            Me.columnContent.DefaultValue = CType("",String)
            Me.columnContent.MaxLength = 2147483647
            Me.columnSort.AllowDBNull = false
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInspectionDocumentsRow() As InspectionDocumentsRow
            Return CType(Me.NewRow,InspectionDocumentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionDocumentsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionDocumentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InspectionDocumentsRowChangedEvent) Is Nothing) Then
                RaiseEvent InspectionDocumentsRowChanged(Me, New InspectionDocumentsRowChangeEvent(CType(e.Row,InspectionDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InspectionDocumentsRowChangingEvent) Is Nothing) Then
                RaiseEvent InspectionDocumentsRowChanging(Me, New InspectionDocumentsRowChangeEvent(CType(e.Row,InspectionDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InspectionDocumentsRowDeletedEvent) Is Nothing) Then
                RaiseEvent InspectionDocumentsRowDeleted(Me, New InspectionDocumentsRowChangeEvent(CType(e.Row,InspectionDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InspectionDocumentsRowDeletingEvent) Is Nothing) Then
                RaiseEvent InspectionDocumentsRowDeleting(Me, New InspectionDocumentsRowChangeEvent(CType(e.Row,InspectionDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInspectionDocumentsRow(ByVal row As InspectionDocumentsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InspectionAccess = New InspectionAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "InspectionDocumentsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionDocumentsRow
        Inherits Global.System.Data.DataRow
        Implements Interfaces.IPrintItem
        
        Private tableInspectionDocuments As InspectionDocumentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionDocuments = CType(Me.Table,InspectionDocumentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocumentType_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.DocumentType_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.DocumentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentType_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.ContentType_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.ContentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionDocuments.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionDocuments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionDocuments.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspectionDocuments.NameColumn),String)
            End Get
            Set
                Me(Me.tableInspectionDocuments.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Content() As String
            Get
                Return CType(Me(Me.tableInspectionDocuments.ContentColumn),String)
            End Get
            Set
                Me(Me.tableInspectionDocuments.ContentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SyncLibrary() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableInspectionDocuments.SyncLibraryColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SyncLibrary' in table 'InspectionDocuments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionDocuments.SyncLibraryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionDocuments.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionDocuments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionDocuments.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionDocuments.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSyncLibraryNull() As Boolean
            Return Me.IsNull(Me.tableInspectionDocuments.SyncLibraryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSyncLibraryNull()
            Me(Me.tableInspectionDocuments.SyncLibraryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionDocuments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionDocuments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
        
        Private ReadOnly Property IPrintItem_DisplayName() As String Implements Interfaces.IPrintItem.DisplayName
            Get
                Return Me.ToString
            End Get
        End Property
        
        Private ReadOnly Property IPrintItem_DisplaySubOrder() As Integer Implements Interfaces.IPrintItem.DisplaySubOrder
            Get
                Return Me.Sort
            End Get
        End Property
        
        Private Function IPrintItem_ToString() As String Implements Interfaces.IPrintItem.ToString
            Return Me.ToString
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionGeneralCommentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As InspectionGeneralCommentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InspectionGeneralCommentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InspectionGeneralCommentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionContactsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As InspectionContactsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InspectionContactsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InspectionContactsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionDocumentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As InspectionDocumentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InspectionDocumentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InspectionDocumentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
