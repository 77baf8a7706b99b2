Option Compare Text
Option Explicit On
Option Infer Off
Option Strict Off

Namespace DAL
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("LibraryAccess"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Naming", "CA1726"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class LibraryAccess
    Inherits Global.System.Data.DataSet
    
    Private tableLibraryGeneralComments As LibraryGeneralCommentsDataTable
    
    Private tableLibraryDocuments As LibraryDocumentsDataTable
    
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
            If (Not (ds.Tables("LibraryGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryGeneralCommentsDataTable(ds.Tables("LibraryGeneralComments")))
            End If
            If (Not (ds.Tables("LibraryDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryDocumentsDataTable(ds.Tables("LibraryDocuments")))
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
    Public ReadOnly Property LibraryGeneralComments() As LibraryGeneralCommentsDataTable
        Get
            Return Me.tableLibraryGeneralComments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibraryDocuments() As LibraryDocumentsDataTable
        Get
            Return Me.tableLibraryDocuments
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
        Dim cln As LibraryAccess = CType(MyBase.Clone,LibraryAccess)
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
            If (Not (ds.Tables("LibraryGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryGeneralCommentsDataTable(ds.Tables("LibraryGeneralComments")))
            End If
            If (Not (ds.Tables("LibraryDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryDocumentsDataTable(ds.Tables("LibraryDocuments")))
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
        Me.tableLibraryGeneralComments = CType(MyBase.Tables("LibraryGeneralComments"),LibraryGeneralCommentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryGeneralComments) Is Nothing) Then
                Me.tableLibraryGeneralComments.InitVars
            End If
        End If
        Me.tableLibraryDocuments = CType(MyBase.Tables("LibraryDocuments"),LibraryDocumentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryDocuments) Is Nothing) Then
                Me.tableLibraryDocuments.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "LibraryAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/_LibraryAccess.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableLibraryGeneralComments = New LibraryGeneralCommentsDataTable()
        MyBase.Tables.Add(Me.tableLibraryGeneralComments)
        Me.tableLibraryDocuments = New LibraryDocumentsDataTable()
        MyBase.Tables.Add(Me.tableLibraryDocuments)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryGeneralComments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryDocuments() As Boolean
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
        Dim ds As LibraryAccess = New LibraryAccess()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub LibraryDocumentsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryDocumentsRowChangeEvent)
    
    Public Delegate Sub LibraryGeneralCommentsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryGeneralCommentsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryGeneralCommentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnParent_ID As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnSelected As Global.System.Data.DataColumn
        
        Private columnSummary As Global.System.Data.DataColumn
        
        Private columnFullText As Global.System.Data.DataColumn
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LibraryGeneralComments"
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As LibraryGeneralCommentsRow
            Get
                Return CType(Me.Rows(index),LibraryGeneralCommentsRow)
            End Get
        End Property
        
        Public Event LibraryGeneralCommentsRowChanging As LibraryGeneralCommentsRowChangeEventHandler
        
        Public Event LibraryGeneralCommentsRowChanged As LibraryGeneralCommentsRowChangeEventHandler
        
        Public Event LibraryGeneralCommentsRowDeleting As LibraryGeneralCommentsRowChangeEventHandler
        
        Public Event LibraryGeneralCommentsRowDeleted As LibraryGeneralCommentsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLibraryGeneralCommentsRow(ByVal row As LibraryGeneralCommentsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLibraryGeneralCommentsRow(ByVal Parent_ID As Integer, ByVal Sort As Integer, ByVal Selected As Boolean, ByVal Summary As String, ByVal FullText As String, ByVal VirtualColumnsXML As String) As LibraryGeneralCommentsRow
            Dim rowLibraryGeneralCommentsRow As LibraryGeneralCommentsRow = CType(Me.NewRow,LibraryGeneralCommentsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Parent_ID, Sort, Selected, Summary, FullText, VirtualColumnsXML}
            rowLibraryGeneralCommentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLibraryGeneralCommentsRow)
            Return rowLibraryGeneralCommentsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As LibraryGeneralCommentsRow
            Return CType(Me.Rows.Find(New Object() {ID}),LibraryGeneralCommentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LibraryGeneralCommentsDataTable = CType(MyBase.Clone,LibraryGeneralCommentsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LibraryGeneralCommentsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnSelected = MyBase.Columns("Selected")
            Me.columnSummary = MyBase.Columns("Summary")
            Me.columnFullText = MyBase.Columns("FullText")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnParent_ID = New Global.System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnSelected = New Global.System.Data.DataColumn("Selected", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelected)
            Me.columnSummary = New Global.System.Data.DataColumn("Summary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSummary)
            Me.columnFullText = New Global.System.Data.DataColumn("FullText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullText)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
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
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLibraryGeneralCommentsRow() As LibraryGeneralCommentsRow
            Return CType(Me.NewRow,LibraryGeneralCommentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LibraryGeneralCommentsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LibraryGeneralCommentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LibraryGeneralCommentsRowChangedEvent) Is Nothing) Then
                RaiseEvent LibraryGeneralCommentsRowChanged(Me, New LibraryGeneralCommentsRowChangeEvent(CType(e.Row,LibraryGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LibraryGeneralCommentsRowChangingEvent) Is Nothing) Then
                RaiseEvent LibraryGeneralCommentsRowChanging(Me, New LibraryGeneralCommentsRowChangeEvent(CType(e.Row,LibraryGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LibraryGeneralCommentsRowDeletedEvent) Is Nothing) Then
                RaiseEvent LibraryGeneralCommentsRowDeleted(Me, New LibraryGeneralCommentsRowChangeEvent(CType(e.Row,LibraryGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LibraryGeneralCommentsRowDeletingEvent) Is Nothing) Then
                RaiseEvent LibraryGeneralCommentsRowDeleting(Me, New LibraryGeneralCommentsRowChangeEvent(CType(e.Row,LibraryGeneralCommentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLibraryGeneralCommentsRow(ByVal row As LibraryGeneralCommentsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LibraryAccess = New LibraryAccess()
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
            attribute2.FixedValue = "LibraryGeneralCommentsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Protected VirtualColumnManager As BriroZo.DAL.VirtualColumns.VirtualColumnManager
        
        Public Overrides Sub EndInit()
            MyBase.EndInit
            VirtualColumnManager = New BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, VirtualColumnsXMLColumn, New Global.System.Data.DataColumn() {})
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryDocumentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnParent_ID As Global.System.Data.DataColumn
        
        Private columnDocumentType_ID As Global.System.Data.DataColumn
        
        Private columnContentType_ID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnContent As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LibraryDocuments"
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As LibraryDocumentsRow
            Get
                Return CType(Me.Rows(index),LibraryDocumentsRow)
            End Get
        End Property
        
        Public Event LibraryDocumentsRowChanging As LibraryDocumentsRowChangeEventHandler
        
        Public Event LibraryDocumentsRowChanged As LibraryDocumentsRowChangeEventHandler
        
        Public Event LibraryDocumentsRowDeleting As LibraryDocumentsRowChangeEventHandler
        
        Public Event LibraryDocumentsRowDeleted As LibraryDocumentsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLibraryDocumentsRow(ByVal row As LibraryDocumentsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLibraryDocumentsRow(ByVal Parent_ID As Integer, ByVal DocumentType_ID As Integer, ByVal ContentType_ID As Integer, ByVal Name As String, ByVal Content As String, ByVal Sort As Integer, ByVal VirtualColumnsXML As String) As LibraryDocumentsRow
            Dim rowLibraryDocumentsRow As LibraryDocumentsRow = CType(Me.NewRow,LibraryDocumentsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Parent_ID, DocumentType_ID, ContentType_ID, Name, Content, Sort, VirtualColumnsXML}
            rowLibraryDocumentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLibraryDocumentsRow)
            Return rowLibraryDocumentsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As LibraryDocumentsRow
            Return CType(Me.Rows.Find(New Object() {ID}),LibraryDocumentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LibraryDocumentsDataTable = CType(MyBase.Clone,LibraryDocumentsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LibraryDocumentsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnDocumentType_ID = MyBase.Columns("DocumentType_ID")
            Me.columnContentType_ID = MyBase.Columns("ContentType_ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnContent = MyBase.Columns("Content")
            Me.columnSort = MyBase.Columns("Sort")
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
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnContent = New Global.System.Data.DataColumn("Content", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContent)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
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
            Me.columnContentType_ID.DefaultValue = CType(0,Integer)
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
        Public Function NewLibraryDocumentsRow() As LibraryDocumentsRow
            Return CType(Me.NewRow,LibraryDocumentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LibraryDocumentsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LibraryDocumentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LibraryDocumentsRowChangedEvent) Is Nothing) Then
                RaiseEvent LibraryDocumentsRowChanged(Me, New LibraryDocumentsRowChangeEvent(CType(e.Row,LibraryDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LibraryDocumentsRowChangingEvent) Is Nothing) Then
                RaiseEvent LibraryDocumentsRowChanging(Me, New LibraryDocumentsRowChangeEvent(CType(e.Row,LibraryDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LibraryDocumentsRowDeletedEvent) Is Nothing) Then
                RaiseEvent LibraryDocumentsRowDeleted(Me, New LibraryDocumentsRowChangeEvent(CType(e.Row,LibraryDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LibraryDocumentsRowDeletingEvent) Is Nothing) Then
                RaiseEvent LibraryDocumentsRowDeleting(Me, New LibraryDocumentsRowChangeEvent(CType(e.Row,LibraryDocumentsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLibraryDocumentsRow(ByVal row As LibraryDocumentsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LibraryAccess = New LibraryAccess()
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
            attribute2.FixedValue = "LibraryDocumentsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Protected VirtualColumnManager As BriroZo.DAL.VirtualColumns.VirtualColumnManager
        
        Public Overrides Sub EndInit()
            MyBase.EndInit
            VirtualColumnManager = New BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, VirtualColumnsXMLColumn, New Global.System.Data.DataColumn() {})
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryGeneralCommentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryGeneralComments As LibraryGeneralCommentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryGeneralComments = CType(Me.Table,LibraryGeneralCommentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected() As Boolean
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.SelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.SelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Summary() As String
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.SummaryColumn),String)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullText() As String
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.FullTextColumn),String)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.FullTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'LibraryGeneralComments' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return Me.Summary
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryDocumentsRow
        Inherits Global.System.Data.DataRow
        Implements DorraNex.Common.Interfaces.IPrintItem
        
        Private tableLibraryDocuments As LibraryDocumentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryDocuments = CType(Me.Table,LibraryDocumentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocumentType_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.DocumentType_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.DocumentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentType_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.ContentType_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.ContentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableLibraryDocuments.NameColumn),String)
            End Get
            Set
                Me(Me.tableLibraryDocuments.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Content() As String
            Get
                Return CType(Me(Me.tableLibraryDocuments.ContentColumn),String)
            End Get
            Set
                Me(Me.tableLibraryDocuments.ContentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableLibraryDocuments.VirtualColumnsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'LibraryDocuments' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableLibraryDocuments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryDocuments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryDocuments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
        
        Private ReadOnly Property DisplayName() As String Implements Common.Interfaces.IPrintItem.DisplayName
            Get
                Return ToString()
            End Get
        End Property
        
        Private ReadOnly Property DisplaySubOrder() As Integer Implements Common.Interfaces.IPrintItem.DisplaySubOrder
            Get
                Return Sort
            End Get
        End Property
        
        Private Function ToString_IPrintItem() As String Implements Common.Interfaces.IPrintItem.ToString
            Return ToString()
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryGeneralCommentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryGeneralCommentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryGeneralCommentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryGeneralCommentsRow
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
    Public Class LibraryDocumentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryDocumentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryDocumentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryDocumentsRow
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
    
    Public MustInherit Class LibraryDocumentsCollectionBase(Of LibrariesRow As Global.System.Data.DataRow)
        Inherits Collections.IVDocumentsCollection(Of LibraryDocumentsDataTable, LibraryDocumentsRow, LibraryAccessTableAdapters.LibraryDocumentsTableAdapter)
        
        Public Sub New(ByVal DocumentType As Common.Enums.DocumentType)
            MyBase.New(DocumentType, "Library " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.Singular), "Library " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.Plural), "Library " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.Possessive), "Library " & GetDocumentTypeName(DocumentType, BriroZo.Enums.NameTypeEnum.PossessivePlural))
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
            Dim row As LibraryDocumentsRow = DirectCast(MyBase.CreateNewRow_Implementation(), LibraryDocumentsRow)
            With row
                .Parent_ID = ParentID
                .DocumentType_ID = DocumentType
                .ContentType_ID = 0
            End With
            Return row
        End Function
    End Class
    
    Public Class LibraryGeneralCommentsCollection(Of LibraryRowType As Global.System.Data.DataRow)
        Inherits Collections.IVTypedChildCollection(Of LibraryGeneralCommentsDataTable, LibraryGeneralCommentsRow, LibraryAccessTableAdapters.LibraryGeneralCommentsTableAdapter)
        
        Public Sub New()
            MyBase.New("GeneralComment", "GeneralComments", "GeneralComment's", "LibraryGeneralComment")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
            Dim row As LibraryGeneralCommentsRow = DirectCast(MyBase.CreateNewRow_Implementation(), LibraryGeneralCommentsRow)
            row.Parent_ID = ParentID
            Return row
        End Function
    End Class
End Class
End Namespace
