Option Compare Text
Option Infer Off
Option Explicit On
Imports System
Imports DorraNex.Common.Objects
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema
Imports System.Drawing
Imports BriroZo.DAL.VirtualColumns
Imports DorraNex.Common.Globals
Imports BriroZo.Utils

Namespace DAL
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("InvoiceAccess"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true)>  _
Partial Public Class InvoiceAccess
    Inherits System.Data.DataSet
    
    Private tableInvoices As InvoicesDataTable
    
    Private tableMasterInvoiceLineItems As MasterInvoiceLineItemsDataTable
    
    Private tableInvoiceLineItems As InvoiceLineItemsDataTable
    
    Private relationFK_InvoiceLineItems_Invoices As DataRelation
    
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Invoices")) Is Nothing) Then
                MyBase.Tables.Add(New InvoicesDataTable(ds.Tables("Invoices")))
            End If
            If (Not (ds.Tables("MasterInvoiceLineItems")) Is Nothing) Then
                MyBase.Tables.Add(New MasterInvoiceLineItemsDataTable(ds.Tables("MasterInvoiceLineItems")))
            End If
            If (Not (ds.Tables("InvoiceLineItems")) Is Nothing) Then
                MyBase.Tables.Add(New InvoiceLineItemsDataTable(ds.Tables("InvoiceLineItems")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Invoices() As InvoicesDataTable
        Get
            Return Me.tableInvoices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MasterInvoiceLineItems() As MasterInvoiceLineItemsDataTable
        Get
            Return Me.tableMasterInvoiceLineItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InvoiceLineItems() As InvoiceLineItemsDataTable
        Get
            Return Me.tableInvoiceLineItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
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
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As InvoiceAccess = CType(MyBase.Clone,InvoiceAccess)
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
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Invoices")) Is Nothing) Then
                MyBase.Tables.Add(New InvoicesDataTable(ds.Tables("Invoices")))
            End If
            If (Not (ds.Tables("MasterInvoiceLineItems")) Is Nothing) Then
                MyBase.Tables.Add(New MasterInvoiceLineItemsDataTable(ds.Tables("MasterInvoiceLineItems")))
            End If
            If (Not (ds.Tables("InvoiceLineItems")) Is Nothing) Then
                MyBase.Tables.Add(New InvoiceLineItemsDataTable(ds.Tables("InvoiceLineItems")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableInvoices = CType(MyBase.Tables("Invoices"),InvoicesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInvoices) Is Nothing) Then
                Me.tableInvoices.InitVars
            End If
        End If
        Me.tableMasterInvoiceLineItems = CType(MyBase.Tables("MasterInvoiceLineItems"),MasterInvoiceLineItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMasterInvoiceLineItems) Is Nothing) Then
                Me.tableMasterInvoiceLineItems.InitVars
            End If
        End If
        Me.tableInvoiceLineItems = CType(MyBase.Tables("InvoiceLineItems"),InvoiceLineItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInvoiceLineItems) Is Nothing) Then
                Me.tableInvoiceLineItems.InitVars
            End If
        End If
        Me.relationFK_InvoiceLineItems_Invoices = Me.Relations("FK_InvoiceLineItems_Invoices")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "InvoiceAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/_InvoiceAccess.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableInvoices = New InvoicesDataTable()
        MyBase.Tables.Add(Me.tableInvoices)
        Me.tableMasterInvoiceLineItems = New MasterInvoiceLineItemsDataTable()
        MyBase.Tables.Add(Me.tableMasterInvoiceLineItems)
        Me.tableInvoiceLineItems = New InvoiceLineItemsDataTable()
        MyBase.Tables.Add(Me.tableInvoiceLineItems)
        Me.relationFK_InvoiceLineItems_Invoices = New DataRelation("FK_InvoiceLineItems_Invoices", New DataColumn() {Me.tableInvoices.IDColumn}, New DataColumn() {Me.tableInvoiceLineItems.Invoice_IDColumn}, false)
        Me.Relations.Add(Me.relationFK_InvoiceLineItems_Invoices)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInvoices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMasterInvoiceLineItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInvoiceLineItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
        Dim ds As InvoiceAccess = New InvoiceAccess()
        Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
        Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As XmlSchemaAny = New XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub InvoicesRowChangeEventHandler(ByVal sender As Object, ByVal e As InvoicesRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub MasterInvoiceLineItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterInvoiceLineItemsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub InvoiceLineItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As InvoiceLineItemsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class InvoicesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As DataColumn
        
        Private columnContactPhotoData As DataColumn
        
        Private columnVirtualColumnsXML As DataColumn
        
        Private columnTaxRate As DataColumn
        
        Private columnUntaxedAmount As DataColumn
        
        Private columnDatePaid As DataColumn
        
        Private columnPaidBy As DataColumn
        
        Private columnInvoiceNumber As DataColumn
        
        Private columnContactName As DataColumn
        
        Private columnContactJobTitle As DataColumn
        
        Private columnContactCompany As DataColumn
        
        Private columnContactAddressStreet As DataColumn
        
        Private columnContactAddressCity As DataColumn
        
        Private columnContactAddressState As DataColumn
        
        Private columnContactAddressZip As DataColumn
        
        Private columnContactPhoneBusiness As DataColumn
        
        Private columnContactPhoneHome As DataColumn
        
        Private columnContactPhoneMobile As DataColumn
        
        Private columnContactPhoneFax As DataColumn
        
        Private columnContactPhoneOther As DataColumn
        
        Private columnContactEmail1 As DataColumn
        
        Private columnContactEmail2 As DataColumn
        
        Private columnNotes As DataColumn
        
        Private columnFinePrint As DataColumn
        
        Private columnFooter As DataColumn
        
        Private columnPreTaxAmount As DataColumn
        
        Protected VirtualColumnManager As Global.BriroZo.DAL.VirtualColumns.VirtualColumnManager
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Invoices"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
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
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactPhotoDataColumn() As DataColumn
            Get
                Return Me.columnContactPhotoData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxRateColumn() As DataColumn
            Get
                Return Me.columnTaxRate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UntaxedAmountColumn() As DataColumn
            Get
                Return Me.columnUntaxedAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatePaidColumn() As DataColumn
            Get
                Return Me.columnDatePaid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidByColumn() As DataColumn
            Get
                Return Me.columnPaidBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InvoiceNumberColumn() As DataColumn
            Get
                Return Me.columnInvoiceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactNameColumn() As DataColumn
            Get
                Return Me.columnContactName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactJobTitleColumn() As DataColumn
            Get
                Return Me.columnContactJobTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactCompanyColumn() As DataColumn
            Get
                Return Me.columnContactCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactAddressStreetColumn() As DataColumn
            Get
                Return Me.columnContactAddressStreet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactAddressCityColumn() As DataColumn
            Get
                Return Me.columnContactAddressCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactAddressStateColumn() As DataColumn
            Get
                Return Me.columnContactAddressState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactAddressZipColumn() As DataColumn
            Get
                Return Me.columnContactAddressZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactPhoneBusinessColumn() As DataColumn
            Get
                Return Me.columnContactPhoneBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactPhoneHomeColumn() As DataColumn
            Get
                Return Me.columnContactPhoneHome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactPhoneMobileColumn() As DataColumn
            Get
                Return Me.columnContactPhoneMobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactPhoneFaxColumn() As DataColumn
            Get
                Return Me.columnContactPhoneFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactPhoneOtherColumn() As DataColumn
            Get
                Return Me.columnContactPhoneOther
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactEmail1Column() As DataColumn
            Get
                Return Me.columnContactEmail1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactEmail2Column() As DataColumn
            Get
                Return Me.columnContactEmail2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FinePrintColumn() As DataColumn
            Get
                Return Me.columnFinePrint
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FooterColumn() As DataColumn
            Get
                Return Me.columnFooter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreTaxAmountColumn() As DataColumn
            Get
                Return Me.columnPreTaxAmount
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InvoicesRow
            Get
                Return CType(Me.Rows(index),InvoicesRow)
            End Get
        End Property
        
        Public Event InvoicesRowChanging As InvoicesRowChangeEventHandler
        
        Public Event InvoicesRowChanged As InvoicesRowChangeEventHandler
        
        Public Event InvoicesRowDeleting As InvoicesRowChangeEventHandler
        
        Public Event InvoicesRowDeleted As InvoicesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInvoicesRow(ByVal row As InvoicesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInvoicesRow(ByVal ContactPhotoData() As Byte, ByVal VirtualColumnsXML As String, ByVal TaxRate As Double, ByVal UntaxedAmount As Decimal, ByVal DatePaid As Date, ByVal PaidBy As String, ByVal InvoiceNumber As String, ByVal ContactName As String, ByVal ContactJobTitle As String, ByVal ContactCompany As String, ByVal ContactAddressStreet As String, ByVal ContactAddressCity As String, ByVal ContactAddressState As String, ByVal ContactAddressZip As String, ByVal ContactPhoneBusiness As String, ByVal ContactPhoneHome As String, ByVal ContactPhoneMobile As String, ByVal ContactPhoneFax As String, ByVal ContactPhoneOther As String, ByVal ContactEmail1 As String, ByVal ContactEmail2 As String, ByVal Notes As String, ByVal FinePrint As String, ByVal Footer As String, ByVal PreTaxAmount As Decimal) As InvoicesRow
            Dim rowInvoicesRow As InvoicesRow = CType(Me.NewRow,InvoicesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ContactPhotoData, VirtualColumnsXML, TaxRate, UntaxedAmount, DatePaid, PaidBy, InvoiceNumber, ContactName, ContactJobTitle, ContactCompany, ContactAddressStreet, ContactAddressCity, ContactAddressState, ContactAddressZip, ContactPhoneBusiness, ContactPhoneHome, ContactPhoneMobile, ContactPhoneFax, ContactPhoneOther, ContactEmail1, ContactEmail2, Notes, FinePrint, Footer, PreTaxAmount}
            rowInvoicesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInvoicesRow)
            Return rowInvoicesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InvoicesRow
            Return CType(Me.Rows.Find(New Object() {ID}),InvoicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            Dim cln As InvoicesDataTable = CType(MyBase.Clone,InvoicesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            Return New InvoicesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnContactPhotoData = MyBase.Columns("ContactPhotoData")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
            Me.columnTaxRate = MyBase.Columns("TaxRate")
            Me.columnUntaxedAmount = MyBase.Columns("UntaxedAmount")
            Me.columnDatePaid = MyBase.Columns("DatePaid")
            Me.columnPaidBy = MyBase.Columns("PaidBy")
            Me.columnInvoiceNumber = MyBase.Columns("InvoiceNumber")
            Me.columnContactName = MyBase.Columns("ContactName")
            Me.columnContactJobTitle = MyBase.Columns("ContactJobTitle")
            Me.columnContactCompany = MyBase.Columns("ContactCompany")
            Me.columnContactAddressStreet = MyBase.Columns("ContactAddressStreet")
            Me.columnContactAddressCity = MyBase.Columns("ContactAddressCity")
            Me.columnContactAddressState = MyBase.Columns("ContactAddressState")
            Me.columnContactAddressZip = MyBase.Columns("ContactAddressZip")
            Me.columnContactPhoneBusiness = MyBase.Columns("ContactPhoneBusiness")
            Me.columnContactPhoneHome = MyBase.Columns("ContactPhoneHome")
            Me.columnContactPhoneMobile = MyBase.Columns("ContactPhoneMobile")
            Me.columnContactPhoneFax = MyBase.Columns("ContactPhoneFax")
            Me.columnContactPhoneOther = MyBase.Columns("ContactPhoneOther")
            Me.columnContactEmail1 = MyBase.Columns("ContactEmail1")
            Me.columnContactEmail2 = MyBase.Columns("ContactEmail2")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnFinePrint = MyBase.Columns("FinePrint")
            Me.columnFooter = MyBase.Columns("Footer")
            Me.columnPreTaxAmount = MyBase.Columns("PreTaxAmount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnContactPhotoData = New DataColumn("ContactPhotoData", GetType(Byte()), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactPhotoData)
            Me.columnVirtualColumnsXML = New DataColumn("VirtualColumnsXML", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.columnTaxRate = New DataColumn("TaxRate", GetType(Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxRate)
            Me.columnUntaxedAmount = New DataColumn("UntaxedAmount", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUntaxedAmount)
            Me.columnDatePaid = New DataColumn("DatePaid", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatePaid)
            Me.columnPaidBy = New DataColumn("PaidBy", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidBy)
            Me.columnInvoiceNumber = New DataColumn("InvoiceNumber", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNumber)
            Me.columnContactName = New DataColumn("ContactName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactName)
            Me.columnContactJobTitle = New DataColumn("ContactJobTitle", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactJobTitle)
            Me.columnContactCompany = New DataColumn("ContactCompany", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactCompany)
            Me.columnContactAddressStreet = New DataColumn("ContactAddressStreet", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactAddressStreet)
            Me.columnContactAddressCity = New DataColumn("ContactAddressCity", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactAddressCity)
            Me.columnContactAddressState = New DataColumn("ContactAddressState", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactAddressState)
            Me.columnContactAddressZip = New DataColumn("ContactAddressZip", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactAddressZip)
            Me.columnContactPhoneBusiness = New DataColumn("ContactPhoneBusiness", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactPhoneBusiness)
            Me.columnContactPhoneHome = New DataColumn("ContactPhoneHome", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactPhoneHome)
            Me.columnContactPhoneMobile = New DataColumn("ContactPhoneMobile", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactPhoneMobile)
            Me.columnContactPhoneFax = New DataColumn("ContactPhoneFax", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactPhoneFax)
            Me.columnContactPhoneOther = New DataColumn("ContactPhoneOther", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactPhoneOther)
            Me.columnContactEmail1 = New DataColumn("ContactEmail1", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactEmail1)
            Me.columnContactEmail2 = New DataColumn("ContactEmail2", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactEmail2)
            Me.columnNotes = New DataColumn("Notes", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnFinePrint = New DataColumn("FinePrint", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinePrint)
            Me.columnFooter = New DataColumn("Footer", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooter)
            Me.columnPreTaxAmount = New DataColumn("PreTaxAmount", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreTaxAmount)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
            Me.columnTaxRate.AllowDBNull = false
            Me.columnTaxRate.DefaultValue = CType(0,Double)
            Me.columnUntaxedAmount.AllowDBNull = false
            Me.columnUntaxedAmount.DefaultValue = CType(0,Decimal)
            Me.columnPaidBy.DefaultValue = ""
            Me.columnPaidBy.MaxLength = 128
            Me.columnInvoiceNumber.DefaultValue = ""
            Me.columnInvoiceNumber.MaxLength = 64
            Me.columnContactName.DefaultValue = ""
            Me.columnContactName.MaxLength = 128
            Me.columnContactJobTitle.DefaultValue = ""
            Me.columnContactJobTitle.MaxLength = 128
            Me.columnContactCompany.DefaultValue = ""
            Me.columnContactCompany.MaxLength = 128
            Me.columnContactAddressStreet.DefaultValue = ""
            Me.columnContactAddressStreet.MaxLength = 128
            Me.columnContactAddressCity.DefaultValue = ""
            Me.columnContactAddressCity.MaxLength = 64
            Me.columnContactAddressState.DefaultValue = ""
            Me.columnContactAddressState.MaxLength = 32
            Me.columnContactAddressZip.DefaultValue = ""
            Me.columnContactAddressZip.MaxLength = 16
            Me.columnContactPhoneBusiness.DefaultValue = ""
            Me.columnContactPhoneBusiness.MaxLength = 32
            Me.columnContactPhoneHome.DefaultValue = ""
            Me.columnContactPhoneHome.MaxLength = 32
            Me.columnContactPhoneMobile.DefaultValue = ""
            Me.columnContactPhoneMobile.MaxLength = 32
            Me.columnContactPhoneFax.DefaultValue = ""
            Me.columnContactPhoneFax.MaxLength = 32
            Me.columnContactPhoneOther.DefaultValue = ""
            Me.columnContactPhoneOther.MaxLength = 32
            Me.columnContactEmail1.DefaultValue = ""
            Me.columnContactEmail1.MaxLength = 128
            Me.columnContactEmail2.DefaultValue = ""
            Me.columnContactEmail2.MaxLength = 128
            Me.columnNotes.DefaultValue = ""
            Me.columnNotes.MaxLength = 2147483647
            Me.columnFinePrint.DefaultValue = ""
            Me.columnFinePrint.MaxLength = 2147483647
            Me.columnFooter.DefaultValue = ""
            Me.columnFooter.MaxLength = 2147483647
            Me.columnPreTaxAmount.AllowDBNull = false
            Me.columnPreTaxAmount.DefaultValue = CType(0,Decimal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInvoicesRow() As InvoicesRow
            Return CType(Me.NewRow,InvoicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New InvoicesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(InvoicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InvoicesRowChangedEvent) Is Nothing) Then
                RaiseEvent InvoicesRowChanged(Me, New InvoicesRowChangeEvent(CType(e.Row,InvoicesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InvoicesRowChangingEvent) Is Nothing) Then
                RaiseEvent InvoicesRowChanging(Me, New InvoicesRowChangeEvent(CType(e.Row,InvoicesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InvoicesRowDeletedEvent) Is Nothing) Then
                RaiseEvent InvoicesRowDeleted(Me, New InvoicesRowChangeEvent(CType(e.Row,InvoicesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InvoicesRowDeletingEvent) Is Nothing) Then
                RaiseEvent InvoicesRowDeleting(Me, New InvoicesRowChangeEvent(CType(e.Row,InvoicesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInvoicesRow(ByVal row As InvoicesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            Dim ds As InvoiceAccess = New InvoiceAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As XmlSchemaAny = New XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As XmlSchemaAny = New XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "InvoicesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Public Overrides Sub EndInit()
            MyBase.EndInit()
            Me.VirtualColumnManager = New Global.BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, Me.VirtualColumnsXMLColumn, New DataColumn() {Me.TaxRateColumn, Me.PreTaxAmountColumn, Me.UntaxedAmountColumn, Me.DatePaidColumn, Me.PaidByColumn, Me.InvoiceNumberColumn, Me.ContactNameColumn, Me.ContactJobTitleColumn, Me.ContactCompanyColumn, Me.ContactAddressStreetColumn, Me.ContactAddressCityColumn, Me.ContactAddressStateColumn, Me.ContactAddressZipColumn, Me.ContactPhoneBusinessColumn, Me.ContactPhoneHomeColumn, Me.ContactPhoneMobileColumn, Me.ContactPhoneFaxColumn, Me.ContactPhoneOtherColumn, Me.ContactEmail1Column, Me.ContactEmail2Column, Me.NotesColumn, Me.FinePrintColumn, Me.FooterColumn})
        End Sub
        
        Private Sub Me_ColumnChanging(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles Me.ColumnChanging
            Dim Row As InvoicesRow = CType(e.Row, InvoicesRow)
            If e.Column Is ContactPhotoDataColumn AndAlso Row.NeedsPhotoReset Then
                Row.SetPhotoNull()
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class MasterInvoiceLineItemsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As DataColumn
        
        Private columnDescription As DataColumn
        
        Private columnCost As DataColumn
        
        Private columnIsTaxable As DataColumn
        
        Private columnIsSelected As DataColumn
        
        Private columnVirtualColumnsXML As DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MasterInvoiceLineItems"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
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
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostColumn() As DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsTaxableColumn() As DataColumn
            Get
                Return Me.columnIsTaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSelectedColumn() As DataColumn
            Get
                Return Me.columnIsSelected
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As DataColumn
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MasterInvoiceLineItemsRow
            Get
                Return CType(Me.Rows(index),MasterInvoiceLineItemsRow)
            End Get
        End Property
        
        Public Event MasterInvoiceLineItemsRowChanging As MasterInvoiceLineItemsRowChangeEventHandler
        
        Public Event MasterInvoiceLineItemsRowChanged As MasterInvoiceLineItemsRowChangeEventHandler
        
        Public Event MasterInvoiceLineItemsRowDeleting As MasterInvoiceLineItemsRowChangeEventHandler
        
        Public Event MasterInvoiceLineItemsRowDeleted As MasterInvoiceLineItemsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddMasterInvoiceLineItemsRow(ByVal row As MasterInvoiceLineItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddMasterInvoiceLineItemsRow(ByVal Description As String, ByVal Cost As Decimal, ByVal IsTaxable As Boolean, ByVal IsSelected As Boolean, ByVal VirtualColumnsXML As String) As MasterInvoiceLineItemsRow
            Dim rowMasterInvoiceLineItemsRow As MasterInvoiceLineItemsRow = CType(Me.NewRow,MasterInvoiceLineItemsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Description, Cost, IsTaxable, IsSelected, VirtualColumnsXML}
            rowMasterInvoiceLineItemsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMasterInvoiceLineItemsRow)
            Return rowMasterInvoiceLineItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As MasterInvoiceLineItemsRow
            Return CType(Me.Rows.Find(New Object() {ID}),MasterInvoiceLineItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            Dim cln As MasterInvoiceLineItemsDataTable = CType(MyBase.Clone,MasterInvoiceLineItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            Return New MasterInvoiceLineItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCost = MyBase.Columns("Cost")
            Me.columnIsTaxable = MyBase.Columns("IsTaxable")
            Me.columnIsSelected = MyBase.Columns("IsSelected")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDescription = New DataColumn("Description", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnCost = New DataColumn("Cost", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCost)
            Me.columnIsTaxable = New DataColumn("IsTaxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsTaxable)
            Me.columnIsSelected = New DataColumn("IsSelected", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSelected)
            Me.columnVirtualColumnsXML = New DataColumn("VirtualColumnsXML", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.DefaultValue = ""
            Me.columnDescription.MaxLength = 128
            Me.columnCost.AllowDBNull = false
            Me.columnCost.DefaultValue = CType(0,Decimal)
            Me.columnIsTaxable.AllowDBNull = false
            Me.columnIsTaxable.DefaultValue = CType(false,Boolean)
            Me.columnIsSelected.AllowDBNull = false
            Me.columnIsSelected.DefaultValue = CType(false,Boolean)
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMasterInvoiceLineItemsRow() As MasterInvoiceLineItemsRow
            Return CType(Me.NewRow,MasterInvoiceLineItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New MasterInvoiceLineItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(MasterInvoiceLineItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MasterInvoiceLineItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent MasterInvoiceLineItemsRowChanged(Me, New MasterInvoiceLineItemsRowChangeEvent(CType(e.Row,MasterInvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MasterInvoiceLineItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent MasterInvoiceLineItemsRowChanging(Me, New MasterInvoiceLineItemsRowChangeEvent(CType(e.Row,MasterInvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MasterInvoiceLineItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent MasterInvoiceLineItemsRowDeleted(Me, New MasterInvoiceLineItemsRowChangeEvent(CType(e.Row,MasterInvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MasterInvoiceLineItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent MasterInvoiceLineItemsRowDeleting(Me, New MasterInvoiceLineItemsRowChangeEvent(CType(e.Row,MasterInvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMasterInvoiceLineItemsRow(ByVal row As MasterInvoiceLineItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            Dim ds As InvoiceAccess = New InvoiceAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As XmlSchemaAny = New XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As XmlSchemaAny = New XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "MasterInvoiceLineItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class InvoiceLineItemsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As DataColumn
        
        Private columnInvoice_ID As DataColumn
        
        Private columnQuantity As DataColumn
        
        Private columnDescription As DataColumn
        
        Private columnCost As DataColumn
        
        Private columnIsTaxable As DataColumn
        
        Private columnIsSelected As DataColumn
        
        Private columnVirtualColumnsXML As DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InvoiceLineItems"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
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
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Invoice_IDColumn() As DataColumn
            Get
                Return Me.columnInvoice_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityColumn() As DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostColumn() As DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsTaxableColumn() As DataColumn
            Get
                Return Me.columnIsTaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSelectedColumn() As DataColumn
            Get
                Return Me.columnIsSelected
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As DataColumn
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InvoiceLineItemsRow
            Get
                Return CType(Me.Rows(index),InvoiceLineItemsRow)
            End Get
        End Property
        
        Public Event InvoiceLineItemsRowChanging As InvoiceLineItemsRowChangeEventHandler
        
        Public Event InvoiceLineItemsRowChanged As InvoiceLineItemsRowChangeEventHandler
        
        Public Event InvoiceLineItemsRowDeleting As InvoiceLineItemsRowChangeEventHandler
        
        Public Event InvoiceLineItemsRowDeleted As InvoiceLineItemsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInvoiceLineItemsRow(ByVal row As InvoiceLineItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInvoiceLineItemsRow(ByVal parentInvoicesRowByFK_InvoiceLineItems_Invoices As InvoicesRow, ByVal Quantity As Integer, ByVal Description As String, ByVal Cost As Decimal, ByVal IsTaxable As Boolean, ByVal IsSelected As Boolean, ByVal VirtualColumnsXML As String) As InvoiceLineItemsRow
            Dim rowInvoiceLineItemsRow As InvoiceLineItemsRow = CType(Me.NewRow,InvoiceLineItemsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, parentInvoicesRowByFK_InvoiceLineItems_Invoices(0), Quantity, Description, Cost, IsTaxable, IsSelected, VirtualColumnsXML}
            rowInvoiceLineItemsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInvoiceLineItemsRow)
            Return rowInvoiceLineItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As InvoiceLineItemsRow
            Return CType(Me.Rows.Find(New Object() {ID}),InvoiceLineItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            Dim cln As InvoiceLineItemsDataTable = CType(MyBase.Clone,InvoiceLineItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            Return New InvoiceLineItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnInvoice_ID = MyBase.Columns("Invoice_ID")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCost = MyBase.Columns("Cost")
            Me.columnIsTaxable = MyBase.Columns("IsTaxable")
            Me.columnIsSelected = MyBase.Columns("IsSelected")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnInvoice_ID = New DataColumn("Invoice_ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoice_ID)
            Me.columnQuantity = New DataColumn("Quantity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnDescription = New DataColumn("Description", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnCost = New DataColumn("Cost", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCost)
            Me.columnIsTaxable = New DataColumn("IsTaxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsTaxable)
            Me.columnIsSelected = New DataColumn("IsSelected", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSelected)
            Me.columnVirtualColumnsXML = New DataColumn("VirtualColumnsXML", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnInvoice_ID.AllowDBNull = false
            Me.columnQuantity.AllowDBNull = false
            Me.columnQuantity.DefaultValue = CType(0,Integer)
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.DefaultValue = ""
            Me.columnDescription.MaxLength = 128
            Me.columnCost.AllowDBNull = false
            Me.columnCost.DefaultValue = CType(0,Decimal)
            Me.columnIsTaxable.AllowDBNull = false
            Me.columnIsTaxable.DefaultValue = CType(false,Boolean)
            Me.columnIsSelected.AllowDBNull = false
            Me.columnIsSelected.DefaultValue = CType(false,Boolean)
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInvoiceLineItemsRow() As InvoiceLineItemsRow
            Return CType(Me.NewRow,InvoiceLineItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New InvoiceLineItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(InvoiceLineItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InvoiceLineItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent InvoiceLineItemsRowChanged(Me, New InvoiceLineItemsRowChangeEvent(CType(e.Row,InvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InvoiceLineItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent InvoiceLineItemsRowChanging(Me, New InvoiceLineItemsRowChangeEvent(CType(e.Row,InvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InvoiceLineItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent InvoiceLineItemsRowDeleted(Me, New InvoiceLineItemsRowChangeEvent(CType(e.Row,InvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InvoiceLineItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent InvoiceLineItemsRowDeleting(Me, New InvoiceLineItemsRowChangeEvent(CType(e.Row,InvoiceLineItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInvoiceLineItemsRow(ByVal row As InvoiceLineItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            Dim ds As InvoiceAccess = New InvoiceAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As XmlSchemaAny = New XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As XmlSchemaAny = New XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "InvoiceLineItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InvoicesRow
        Inherits System.Data.DataRow
        
        Private tableInvoices As InvoicesDataTable
        
        Private _Contact As ContactInfo
        
        Private _Cost As CostInfo
        
        Private _Photo As Drawing.Image
        
        Private _NeedsPhotoReset As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoices = CType(Me.Table,InvoicesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInvoices.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoices.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactPhotoData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInvoices.ContactPhotoDataColumn),Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ContactPhotoData' in table 'Invoices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoices.ContactPhotoDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.VirtualColumnsXMLColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxRate() As Double
            Get
                Return CType(Me(Me.tableInvoices.TaxRateColumn),Double)
            End Get
            Set
                Me(Me.tableInvoices.TaxRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UntaxedAmount() As Decimal
            Get
                Return CType(Me(Me.tableInvoices.UntaxedAmountColumn),Decimal)
            End Get
            Set
                Me(Me.tableInvoices.UntaxedAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatePaid() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInvoices.DatePaidColumn),Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'DatePaid' in table 'Invoices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInvoices.DatePaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidBy() As String
            Get
                If Me.IsPaidByNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.PaidByColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.PaidByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceNumber() As String
            Get
                If Me.IsInvoiceNumberNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.InvoiceNumberColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.InvoiceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactName() As String
            Get
                If Me.IsContactNameNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactNameColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactJobTitle() As String
            Get
                If Me.IsContactJobTitleNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactJobTitleColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactJobTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactCompany() As String
            Get
                If Me.IsContactCompanyNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactCompanyColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactCompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactAddressStreet() As String
            Get
                If Me.IsContactAddressStreetNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactAddressStreetColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactAddressStreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactAddressCity() As String
            Get
                If Me.IsContactAddressCityNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactAddressCityColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactAddressCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactAddressState() As String
            Get
                If Me.IsContactAddressStateNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactAddressStateColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactAddressStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactAddressZip() As String
            Get
                If Me.IsContactAddressZipNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactAddressZipColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactAddressZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactPhoneBusiness() As String
            Get
                If Me.IsContactPhoneBusinessNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactPhoneBusinessColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactPhoneBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactPhoneHome() As String
            Get
                If Me.IsContactPhoneHomeNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactPhoneHomeColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactPhoneHomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactPhoneMobile() As String
            Get
                If Me.IsContactPhoneMobileNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactPhoneMobileColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactPhoneMobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactPhoneFax() As String
            Get
                If Me.IsContactPhoneFaxNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactPhoneFaxColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactPhoneFaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactPhoneOther() As String
            Get
                If Me.IsContactPhoneOtherNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactPhoneOtherColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactPhoneOtherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactEmail1() As String
            Get
                If Me.IsContactEmail1Null = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactEmail1Column),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactEmail1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactEmail2() As String
            Get
                If Me.IsContactEmail2Null = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.ContactEmail2Column),String)
            End Get
            Set
                Me(Me.tableInvoices.ContactEmail2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.NotesColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FinePrint() As String
            Get
                If Me.IsFinePrintNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.FinePrintColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.FinePrintColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Footer() As String
            Get
                If Me.IsFooterNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoices.FooterColumn),String)
            End Get
            Set
                Me(Me.tableInvoices.FooterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreTaxAmount() As Decimal
            Get
                Return CType(Me(Me.tableInvoices.PreTaxAmountColumn),Decimal)
            End Get
            Set
                Me(Me.tableInvoices.PreTaxAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactPhotoDataNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactPhotoDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactPhotoDataNull()
            Me(Me.tableInvoices.ContactPhotoDataColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInvoices.VirtualColumnsXMLColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatePaidNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.DatePaidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatePaidNull()
            Me(Me.tableInvoices.DatePaidColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidByNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.PaidByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidByNull()
            Me(Me.tableInvoices.PaidByColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceNumberNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.InvoiceNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceNumberNull()
            Me(Me.tableInvoices.InvoiceNumberColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactNameNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactNameNull()
            Me(Me.tableInvoices.ContactNameColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactJobTitleNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactJobTitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactJobTitleNull()
            Me(Me.tableInvoices.ContactJobTitleColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactCompanyNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactCompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactCompanyNull()
            Me(Me.tableInvoices.ContactCompanyColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactAddressStreetNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactAddressStreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactAddressStreetNull()
            Me(Me.tableInvoices.ContactAddressStreetColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactAddressCityNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactAddressCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactAddressCityNull()
            Me(Me.tableInvoices.ContactAddressCityColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactAddressStateNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactAddressStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactAddressStateNull()
            Me(Me.tableInvoices.ContactAddressStateColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactAddressZipNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactAddressZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactAddressZipNull()
            Me(Me.tableInvoices.ContactAddressZipColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactPhoneBusinessNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactPhoneBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactPhoneBusinessNull()
            Me(Me.tableInvoices.ContactPhoneBusinessColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactPhoneHomeNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactPhoneHomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactPhoneHomeNull()
            Me(Me.tableInvoices.ContactPhoneHomeColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactPhoneMobileNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactPhoneMobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactPhoneMobileNull()
            Me(Me.tableInvoices.ContactPhoneMobileColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactPhoneFaxNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactPhoneFaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactPhoneFaxNull()
            Me(Me.tableInvoices.ContactPhoneFaxColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactPhoneOtherNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactPhoneOtherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactPhoneOtherNull()
            Me(Me.tableInvoices.ContactPhoneOtherColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactEmail1Null() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactEmail1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactEmail1Null()
            Me(Me.tableInvoices.ContactEmail1Column) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactEmail2Null() As Boolean
            Return Me.IsNull(Me.tableInvoices.ContactEmail2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactEmail2Null()
            Me(Me.tableInvoices.ContactEmail2Column) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableInvoices.NotesColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFinePrintNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.FinePrintColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFinePrintNull()
            Me(Me.tableInvoices.FinePrintColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFooterNull() As Boolean
            Return Me.IsNull(Me.tableInvoices.FooterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFooterNull()
            Me(Me.tableInvoices.FooterColumn) = System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetInvoiceLineItemsRows() As InvoiceLineItemsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_InvoiceLineItems_Invoices")),InvoiceLineItemsRow())
        End Function
        
        Private lineItems As InvoiceLineItemsDataTable
        
        Public ReadOnly Property LineItemsTable As InvoiceLineItemsDataTable
            Get
                If lineItems Is Nothing Then
                    Dim adapter As New InvoiceAccessTableAdapters.InvoiceLineItemsTableAdapter
                    
                    lineItems = adapter.GetData(ID)
                End If
                
                Return lineItems
            End Get
        End Property
        
        Public ReadOnly Property Contact As ContactInfo
            Get
                If _Contact Is Nothing Then
                    With DirectCast(Table, InvoicesDataTable)
                        _Contact = New ContactInfo(
                          Me,
                          .IDColumn.ColumnName,
                          .ContactNameColumn.ColumnName,
                          "ContactPhoto",
                          .ContactCompanyColumn.ColumnName,
                          .ContactJobTitleColumn.ColumnName,
                          .ContactAddressStreetColumn.ColumnName,
                          .ContactAddressCityColumn.ColumnName,
                          .ContactAddressStateColumn.ColumnName,
                          .ContactAddressZipColumn.ColumnName,
                          .ContactPhoneBusinessColumn.ColumnName,
                          .ContactPhoneFaxColumn.ColumnName,
                          .ContactPhoneHomeColumn.ColumnName,
                          .ContactPhoneMobileColumn.ColumnName,
                          .ContactPhoneOtherColumn.ColumnName,
                          .ContactEmail1Column.ColumnName,
                          .ContactEmail2Column.ColumnName,
                          .NotesColumn.ColumnName)
                    End With
                End If
                Return _Contact
            End Get
        End Property
        
        Public ReadOnly Property Cost As CostInfo
            Get
                If _Cost Is Nothing Then
                    With DirectCast(Table, InvoicesDataTable)
                        _Cost = New CostInfo(
                          Me,
                          .IDColumn.ColumnName,
                          .InvoiceNumberColumn.ColumnName,
                          .TaxRateColumn.ColumnName,
                          .PreTaxAmountColumn.ColumnName,
                          .UntaxedAmountColumn.ColumnName,
                          .DatePaidColumn.ColumnName,
                          .PaidByColumn.ColumnName)
                    End With
                End If
                
                Return _Cost
            End Get
        End Property
        
        Public ReadOnly Property InvoiceIsPaid As Boolean
            Get
                If IsDatePaidNull() Then
                    If IsPaidByNull() OrElse PaidBy.Trim.Length <= 0 Then
                        Return False
                    End If
                End If
                Return True
            End Get
        End Property
        
        Public ReadOnly Property GrandTotal
            Get
                InvoicesCollection.UpdateCalculations(Me)
                Return CType(PreTaxAmount, Double) * TaxRate + CType(PreTaxAmount, Double) + CType(UntaxedAmount, Double)
            End Get
        End Property
        
        Friend ReadOnly Property NeedsPhotoReset As Boolean
            Get
                Return _NeedsPhotoReset
            End Get
        End Property
        
        Public Property ContactPhoto() As Image
            Get
                If _Photo Is Nothing AndAlso Not IsContactPhotoDataNull() Then
                    _Photo = GDI.CreateImageFromByteArray(ContactPhotoData)
                    _NeedsPhotoReset = True
                End If
                Return _Photo
            End Get
            Set(value As Image)
                If value Is Nothing Then
                    _Photo = Nothing
                    SetContactPhotoDataNull()
                Else
                    _Photo = value
                    ContactPhotoData = GDI.CreateByteArrayFromImage(value, Drawing.Imaging.ImageFormat.Jpeg)
                End If
                _NeedsPhotoReset = False
            End Set
        End Property
        
        Friend Sub SetPhotoNull()
            _Photo = Nothing
            _NeedsPhotoReset = False
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class MasterInvoiceLineItemsRow
        Inherits System.Data.DataRow
        
        Private tableMasterInvoiceLineItems As MasterInvoiceLineItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableMasterInvoiceLineItems = CType(Me.Table,MasterInvoiceLineItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableMasterInvoiceLineItems.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableMasterInvoiceLineItems.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableMasterInvoiceLineItems.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableMasterInvoiceLineItems.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cost() As Decimal
            Get
                Return CType(Me(Me.tableMasterInvoiceLineItems.CostColumn),Decimal)
            End Get
            Set
                Me(Me.tableMasterInvoiceLineItems.CostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTaxable() As Boolean
            Get
                Return CType(Me(Me.tableMasterInvoiceLineItems.IsTaxableColumn),Boolean)
            End Get
            Set
                Me(Me.tableMasterInvoiceLineItems.IsTaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsSelected() As Boolean
            Get
                Return CType(Me(Me.tableMasterInvoiceLineItems.IsSelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableMasterInvoiceLineItems.IsSelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableMasterInvoiceLineItems.VirtualColumnsXMLColumn),String)
            End Get
            Set
                Me(Me.tableMasterInvoiceLineItems.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableMasterInvoiceLineItems.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableMasterInvoiceLineItems.VirtualColumnsXMLColumn) = System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return String.Format("{1} @ {0:c}", Cost, Description)
        End Function

    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InvoiceLineItemsRow
        Inherits System.Data.DataRow
        
        Private tableInvoiceLineItems As InvoiceLineItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableInvoiceLineItems = CType(Me.Table,InvoiceLineItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInvoiceLineItems.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Invoice_ID() As Integer
            Get
                Return CType(Me(Me.tableInvoiceLineItems.Invoice_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.Invoice_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As Integer
            Get
                Return CType(Me(Me.tableInvoiceLineItems.QuantityColumn),Integer)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableInvoiceLineItems.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cost() As Decimal
            Get
                Return CType(Me(Me.tableInvoiceLineItems.CostColumn),Decimal)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.CostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTaxable() As Boolean
            Get
                Return CType(Me(Me.tableInvoiceLineItems.IsTaxableColumn),Boolean)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.IsTaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsSelected() As Boolean
            Get
                Return CType(Me(Me.tableInvoiceLineItems.IsSelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.IsSelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull = true Then
                   Return String.Empty
                End If
                Return CType(Me(Me.tableInvoiceLineItems.VirtualColumnsXMLColumn),String)
            End Get
            Set
                Me(Me.tableInvoiceLineItems.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoicesRow() As InvoicesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_InvoiceLineItems_Invoices")),InvoicesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_InvoiceLineItems_Invoices"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInvoiceLineItems.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInvoiceLineItems.VirtualColumnsXMLColumn) = System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return String.Format("{0} x {1}", Quantity, Description)
        End Function

    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InvoicesRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As InvoicesRow
        
        Private eventAction As DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InvoicesRow, ByVal action As DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InvoicesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MasterInvoiceLineItemsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As MasterInvoiceLineItemsRow
        
        Private eventAction As DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As MasterInvoiceLineItemsRow, ByVal action As DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As MasterInvoiceLineItemsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InvoiceLineItemsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As InvoiceLineItemsRow
        
        Private eventAction As DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InvoiceLineItemsRow, ByVal action As DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InvoiceLineItemsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class


End Namespace
