Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("InspectionHistoryAccess"), _
 Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class InspectionHistoryAccess
    Inherits Global.System.Data.DataSet

    Private tableInspectionHistory As InspectionHistoryDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
        InitExpressions()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("InspectionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionHistoryDataTable(ds.Tables("InspectionHistory")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            Me.InitExpressions()
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property InspectionHistory() As InspectionHistoryDataTable
        Get
            Return Me.tableInspectionHistory
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As InspectionHistoryAccess = CType(MyBase.Clone, InspectionHistoryAccess)
        cln.InitVars()
        cln.InitExpressions()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("InspectionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionHistoryDataTable(ds.Tables("InspectionHistory")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableInspectionHistory = CType(MyBase.Tables("InspectionHistory"), InspectionHistoryDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionHistory) Is Nothing) Then
                Me.tableInspectionHistory.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "InspectionHistoryAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/InspectionHistoryAccess.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableInspectionHistory = New InspectionHistoryDataTable(False)
        MyBase.Tables.Add(Me.tableInspectionHistory)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionHistory() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As InspectionHistoryAccess = New InspectionHistoryAccess()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitExpressions()
        InspectionHistory.TotalColumn.Expression = "(TaxRate * PreTaxAmount) + PreTaxAmount + UntaxedAmount"
    End Sub

    Public Delegate Sub InspectionHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionHistoryRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class InspectionHistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnID As Global.System.Data.DataColumn

        Private columnInspection_ID As Global.System.Data.DataColumn

        Private columnName As Global.System.Data.DataColumn

        Private columnDateOfInspection As Global.System.Data.DataColumn

        Private columnAddressStreet As Global.System.Data.DataColumn

        Private columnAddressCity As Global.System.Data.DataColumn

        Private columnAddressState As Global.System.Data.DataColumn

        Private columnAddressZip As Global.System.Data.DataColumn

        Private columnTaxRate As Global.System.Data.DataColumn

        Private columnDistance As Global.System.Data.DataColumn

        Private columnInspectors As Global.System.Data.DataColumn

        Private columnPreTaxAmount As Global.System.Data.DataColumn

        Private columnUntaxedAmount As Global.System.Data.DataColumn

        Private columnDatePaid As Global.System.Data.DataColumn

        Private columnClientName As Global.System.Data.DataColumn

        Private columnContacts As Global.System.Data.DataColumn

        Private columnVirtualColumnsXML As Global.System.Data.DataColumn

        Private columnStatus As Global.System.Data.DataColumn

        Private columnTotal As Global.System.Data.DataColumn

        Private columnNotes As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            Me.New(False)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal initExpressions As Boolean)
            MyBase.New()
            Me.TableName = "InspectionHistory"
            Me.BeginInit()
            Me.InitClass()
            If initExpressions = True Then Me.InitExpressions()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Inspection_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspection_ID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DateOfInspectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfInspection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AddressStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressStreet
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AddressCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AddressStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressState
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AddressZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressZip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TaxRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxRate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DistanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property InspectorsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInspectors
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PreTaxAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreTaxAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UntaxedAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUntaxedAmount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DatePaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatePaid
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ClientNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ContactsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContacts
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As InspectionHistoryRow
            Get
                Return CType(Me.Rows(index), InspectionHistoryRow)
            End Get
        End Property

        Public Event InspectionHistoryRowChanging As InspectionHistoryRowChangeEventHandler

        Public Event InspectionHistoryRowChanged As InspectionHistoryRowChangeEventHandler

        Public Event InspectionHistoryRowDeleting As InspectionHistoryRowChangeEventHandler

        Public Event InspectionHistoryRowDeleted As InspectionHistoryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddInspectionHistoryRow(ByVal row As InspectionHistoryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddInspectionHistoryRow(ByVal Inspection_ID As Integer, ByVal Name As String, ByVal DateOfInspection As Date, ByVal AddressStreet As String, ByVal AddressCity As String, ByVal AddressState As String, ByVal AddressZip As String, ByVal TaxRate As Double, ByVal Distance As Single, ByVal Inspectors As String, ByVal PreTaxAmount As Decimal, ByVal UntaxedAmount As Decimal, ByVal DatePaid As Date, ByVal ClientName As String, ByVal Contacts As String, ByVal VirtualColumnsXML As String, ByVal Status As String, ByVal Total As Decimal, ByVal Notes As String) As InspectionHistoryRow
            Dim rowInspectionHistoryRow As InspectionHistoryRow = CType(Me.NewRow, InspectionHistoryRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Inspection_ID, Name, DateOfInspection, AddressStreet, AddressCity, AddressState, AddressZip, TaxRate, Distance, Inspectors, PreTaxAmount, UntaxedAmount, DatePaid, ClientName, Contacts, VirtualColumnsXML, Status, Total, Notes}
            rowInspectionHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInspectionHistoryRow)
            Return rowInspectionHistoryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByID(ByVal ID As Integer) As InspectionHistoryRow
            Return CType(Me.Rows.Find(New Object() {ID}), InspectionHistoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InspectionHistoryDataTable = CType(MyBase.Clone, InspectionHistoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InspectionHistoryDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnInspection_ID = MyBase.Columns("Inspection_ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnDateOfInspection = MyBase.Columns("DateOfInspection")
            Me.columnAddressStreet = MyBase.Columns("AddressStreet")
            Me.columnAddressCity = MyBase.Columns("AddressCity")
            Me.columnAddressState = MyBase.Columns("AddressState")
            Me.columnAddressZip = MyBase.Columns("AddressZip")
            Me.columnTaxRate = MyBase.Columns("TaxRate")
            Me.columnDistance = MyBase.Columns("Distance")
            Me.columnInspectors = MyBase.Columns("Inspectors")
            Me.columnPreTaxAmount = MyBase.Columns("PreTaxAmount")
            Me.columnUntaxedAmount = MyBase.Columns("UntaxedAmount")
            Me.columnDatePaid = MyBase.Columns("DatePaid")
            Me.columnClientName = MyBase.Columns("ClientName")
            Me.columnContacts = MyBase.Columns("Contacts")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnInspection_ID = New Global.System.Data.DataColumn("Inspection_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInspection_ID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnDateOfInspection = New Global.System.Data.DataColumn("DateOfInspection", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfInspection)
            Me.columnAddressStreet = New Global.System.Data.DataColumn("AddressStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressStreet)
            Me.columnAddressCity = New Global.System.Data.DataColumn("AddressCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressCity)
            Me.columnAddressState = New Global.System.Data.DataColumn("AddressState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressState)
            Me.columnAddressZip = New Global.System.Data.DataColumn("AddressZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressZip)
            Me.columnTaxRate = New Global.System.Data.DataColumn("TaxRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxRate)
            Me.columnDistance = New Global.System.Data.DataColumn("Distance", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistance)
            Me.columnInspectors = New Global.System.Data.DataColumn("Inspectors", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInspectors)
            Me.columnPreTaxAmount = New Global.System.Data.DataColumn("PreTaxAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreTaxAmount)
            Me.columnUntaxedAmount = New Global.System.Data.DataColumn("UntaxedAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUntaxedAmount)
            Me.columnDatePaid = New Global.System.Data.DataColumn("DatePaid", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatePaid)
            Me.columnClientName = New Global.System.Data.DataColumn("ClientName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientName)
            Me.columnContacts = New Global.System.Data.DataColumn("Contacts", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContacts)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            Me.columnID.AutoIncrement = True
            Me.columnID.AllowDBNull = False
            Me.columnID.ReadOnly = True
            Me.columnID.Unique = True
            Me.columnName.AllowDBNull = False
            Me.columnName.DefaultValue = ""
            Me.columnName.MaxLength = 128
            Me.columnAddressStreet.DefaultValue = ""
            Me.columnAddressStreet.MaxLength = 128
            Me.columnAddressCity.DefaultValue = ""
            Me.columnAddressCity.MaxLength = 64
            Me.columnAddressState.DefaultValue = ""
            Me.columnAddressState.MaxLength = 32
            Me.columnAddressZip.DefaultValue = ""
            Me.columnAddressZip.MaxLength = 16
            Me.columnTaxRate.DefaultValue = CType(0R, Double)
            Me.columnInspectors.MaxLength = 2147483647
            Me.columnPreTaxAmount.DefaultValue = CType(0, Decimal)
            Me.columnUntaxedAmount.DefaultValue = CType(0, Decimal)
            Me.columnClientName.DefaultValue = ""
            Me.columnClientName.MaxLength = 128
            Me.columnContacts.DefaultValue = ""
            Me.columnContacts.MaxLength = 2147483647
            Me.columnVirtualColumnsXML.DefaultValue = ""
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
            Me.columnTotal.ReadOnly = True
            Me.columnTotal.DefaultValue = CType(0, Decimal)
            Me.columnNotes.DefaultValue = ""
            Me.columnNotes.MaxLength = 2147483647
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewInspectionHistoryRow() As InspectionHistoryRow
            Return CType(Me.NewRow, InspectionHistoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InspectionHistoryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InspectionHistoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitExpressions()
            TotalColumn.Expression = _
                    "(TaxRate * PreTaxAmount) + PreTaxAmount + UntaxedAmount"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InspectionHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent InspectionHistoryRowChanged(Me, New InspectionHistoryRowChangeEvent(CType(e.Row, InspectionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InspectionHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent InspectionHistoryRowChanging(Me, New InspectionHistoryRowChangeEvent(CType(e.Row, InspectionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InspectionHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent InspectionHistoryRowDeleted(Me, New InspectionHistoryRowChangeEvent(CType(e.Row, InspectionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InspectionHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent InspectionHistoryRowDeleting(Me, New InspectionHistoryRowChangeEvent(CType(e.Row, InspectionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveInspectionHistoryRow(ByVal row As InspectionHistoryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InspectionHistoryAccess = New InspectionHistoryAccess()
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
            attribute2.FixedValue = "InspectionHistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class InspectionHistoryRow
        Inherits Global.System.Data.DataRow

        Private tableInspectionHistory As InspectionHistoryDataTable
        Public ReadOnly InspectionAddress As New BriroZo.Objects.Address(Me, "AddressStreet", "AddressCity", "AddressState", "AddressZip")

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionHistory = CType(Me.Table, InspectionHistoryDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionHistory.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInspectionHistory.IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Inspection_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.Inspection_IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inspection_ID' in table 'InspectionHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInspectionHistory.Inspection_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspectionHistory.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DateOfInspection() As Date
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.DateOfInspectionColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfInspection' in table 'InspectionHistory' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInspectionHistory.DateOfInspectionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AddressStreet() As String
            Get
                If Me.IsAddressStreetNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.AddressStreetColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.AddressStreetColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AddressCity() As String
            Get
                If Me.IsAddressCityNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.AddressCityColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.AddressCityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AddressState() As String
            Get
                If Me.IsAddressStateNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.AddressStateColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.AddressStateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AddressZip() As String
            Get
                If Me.IsAddressZipNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.AddressZipColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.AddressZipColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TaxRate() As Double
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.TaxRateColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxRate' in table 'InspectionHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableInspectionHistory.TaxRateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Distance() As Single
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.DistanceColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Distance' in table 'InspectionHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableInspectionHistory.DistanceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Inspectors() As String
            Get
                If Me.IsInspectorsNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.InspectorsColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.InspectorsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PreTaxAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.PreTaxAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreTaxAmount' in table 'InspectionHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInspectionHistory.PreTaxAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UntaxedAmount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.UntaxedAmountColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UntaxedAmount' in table 'InspectionHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInspectionHistory.UntaxedAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DatePaid() As Date
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.DatePaidColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatePaid' in table 'InspectionHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInspectionHistory.DatePaidColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClientName() As String
            Get
                If Me.IsClientNameNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.ClientNameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.ClientNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Contacts() As String
            Get
                If Me.IsContactsNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.ContactsColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.ContactsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.VirtualColumnsXMLColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.VirtualColumnsXMLColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Status() As String
            Get
                If Me.IsStatusNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.StatusColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.StatusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Total() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableInspectionHistory.TotalColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'InspectionHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableInspectionHistory.TotalColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull = True Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionHistory.NotesColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableInspectionHistory.NotesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInspection_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.Inspection_IDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInspection_IDNull()
            Me(Me.tableInspectionHistory.Inspection_IDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDateOfInspectionNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.DateOfInspectionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDateOfInspectionNull()
            Me(Me.tableInspectionHistory.DateOfInspectionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddressStreetNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.AddressStreetColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddressStreetNull()
            Me(Me.tableInspectionHistory.AddressStreetColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddressCityNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.AddressCityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddressCityNull()
            Me(Me.tableInspectionHistory.AddressCityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddressStateNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.AddressStateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddressStateNull()
            Me(Me.tableInspectionHistory.AddressStateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddressZipNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.AddressZipColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddressZipNull()
            Me(Me.tableInspectionHistory.AddressZipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTaxRateNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.TaxRateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTaxRateNull()
            Me(Me.tableInspectionHistory.TaxRateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistanceNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.DistanceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistanceNull()
            Me(Me.tableInspectionHistory.DistanceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInspectorsNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.InspectorsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInspectorsNull()
            Me(Me.tableInspectionHistory.InspectorsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPreTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.PreTaxAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPreTaxAmountNull()
            Me(Me.tableInspectionHistory.PreTaxAmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUntaxedAmountNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.UntaxedAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUntaxedAmountNull()
            Me(Me.tableInspectionHistory.UntaxedAmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDatePaidNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.DatePaidColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDatePaidNull()
            Me(Me.tableInspectionHistory.DatePaidColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsClientNameNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.ClientNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetClientNameNull()
            Me(Me.tableInspectionHistory.ClientNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsContactsNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.ContactsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetContactsNull()
            Me(Me.tableInspectionHistory.ContactsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.VirtualColumnsXMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionHistory.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.StatusColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStatusNull()
            Me(Me.tableInspectionHistory.StatusColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.TotalColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalNull()
            Me(Me.tableInspectionHistory.TotalColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInspectionHistory.NotesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNotesNull()
            Me(Me.tableInspectionHistory.NotesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class InspectionHistoryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionHistoryRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As InspectionHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As InspectionHistoryRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
