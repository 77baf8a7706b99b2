Option Compare Text
Option Explicit On
Option Strict On

Namespace DAL
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
Global.System.Xml.Serialization.XmlRootAttribute("CompanyInfoAccess"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class CompanyInfoAccess
    Inherits Global.System.Data.DataSet

    Private tableCompanyInfo As CompanyInfoDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("CompanyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New CompanyInfoDataTable(ds.Tables("CompanyInfo")))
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
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property CompanyInfo() As CompanyInfoDataTable
        Get
            Return Me.tableCompanyInfo
        End Get
    End Property

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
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

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As CompanyInfoAccess = CType(MyBase.Clone, CompanyInfoAccess)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("CompanyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New CompanyInfoDataTable(ds.Tables("CompanyInfo")))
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

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCompanyInfo = CType(MyBase.Tables("CompanyInfo"), CompanyInfoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableCompanyInfo) Is Nothing) Then
                Me.tableCompanyInfo.InitVars()
            End If
        End If
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Private Sub InitClass()
        Me.DataSetName = "CompanyInfoAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/_CompanyAccess.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCompanyInfo = New CompanyInfoDataTable()
        MyBase.Tables.Add(Me.tableCompanyInfo)
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Private Function ShouldSerializeCompanyInfo() As Boolean
        Return False
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As CompanyInfoAccess = New CompanyInfoAccess()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    Private Shared mDefaultRow As CompanyInfoRow
    Public Shared Function GetCompanyInfo() As CompanyInfoRow
        If (mDefaultRow Is Nothing) Then
            Dim ta As DorraNex.Common.DAL.CompanyInfoAccessTableAdapters.CompanyInfoTableAdapter
            ta = New DorraNex.Common.DAL.CompanyInfoAccessTableAdapters.CompanyInfoTableAdapter()
            Try
                mDefaultRow = DirectCast(BriroZo.Utils.Data.InitFirstRow(ta.GetData()), CompanyInfoRow)
            Finally
                ta.Dispose()
                ta = Nothing
            End Try
        End If
        Return mDefaultRow
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Delegate Sub CompanyInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As CompanyInfoRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class CompanyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnID As Global.System.Data.DataColumn

        Private columnContactName As Global.System.Data.DataColumn

        Private columnCompanyName As Global.System.Data.DataColumn

        Private columnLogoData As Global.System.Data.DataColumn

        Private columnVirtualColumnsXML As Global.System.Data.DataColumn

        Private columnTagline As Global.System.Data.DataColumn

        Private columnAddressStreet As Global.System.Data.DataColumn

        Private columnAddressCity As Global.System.Data.DataColumn

        Private columnAddressState As Global.System.Data.DataColumn

        Private columnAddressZip As Global.System.Data.DataColumn

        Private columnWebsite As Global.System.Data.DataColumn

        Private columnEmail As Global.System.Data.DataColumn

        Private columnPhone1Label As Global.System.Data.DataColumn

        Private columnPhone1Value As Global.System.Data.DataColumn

        Private columnPhone2Label As Global.System.Data.DataColumn

        Private columnPhone2Value As Global.System.Data.DataColumn

        Private columnPhone3Label As Global.System.Data.DataColumn

        Private columnPhone3Value As Global.System.Data.DataColumn

        Private columnCustom1Label As Global.System.Data.DataColumn

        Private columnCustom1Value As Global.System.Data.DataColumn

        Private columnCustom2Label As Global.System.Data.DataColumn

        Private columnCustom2Value As Global.System.Data.DataColumn

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "CompanyInfo"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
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

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property ContactNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactName
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property CompanyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property LogoDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogoData
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property TaglineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTagline
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property AddressStreetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressStreet
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property AddressCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressCity
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property AddressStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressState
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property AddressZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressZip
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWebsite
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Phone1LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone1Label
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Phone1ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone1Value
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Phone2LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone2Label
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Phone2ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone2Value
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Phone3LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone3Label
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Phone3ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhone3Value
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Custom1LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom1Label
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Custom1ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom1Value
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Custom2LabelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom2Label
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Custom2ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom2Value
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CompanyInfoRow
            Get
                Return CType(Me.Rows(index), CompanyInfoRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Event CompanyInfoRowChanging As CompanyInfoRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Event CompanyInfoRowChanged As CompanyInfoRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Event CompanyInfoRowDeleting As CompanyInfoRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Event CompanyInfoRowDeleted As CompanyInfoRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Overloads Sub AddCompanyInfoRow(ByVal row As CompanyInfoRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Overloads Function AddCompanyInfoRow( _
                    ByVal ID As Integer, _
                    ByVal ContactName As String, _
                    ByVal CompanyName As String, _
                    ByVal LogoData() As Byte, _
                    ByVal VirtualColumnsXML As String, _
                    ByVal Tagline As String, _
                    ByVal AddressStreet As String, _
                    ByVal AddressCity As String, _
                    ByVal AddressState As String, _
                    ByVal AddressZip As String, _
                    ByVal Website As String, _
                    ByVal Email As String, _
                    ByVal Phone1Label As String, _
                    ByVal Phone1Value As String, _
                    ByVal Phone2Label As String, _
                    ByVal Phone2Value As String, _
                    ByVal Phone3Label As String, _
                    ByVal Phone3Value As String, _
                    ByVal Custom1Label As String, _
                    ByVal Custom1Value As String, _
                    ByVal Custom2Label As String, _
                    ByVal Custom2Value As String) As CompanyInfoRow
            Dim rowCompanyInfoRow As CompanyInfoRow = CType(Me.NewRow, CompanyInfoRow)
            Dim columnValuesArray() As Object = New Object() {ID, ContactName, CompanyName, LogoData, VirtualColumnsXML, Tagline, AddressStreet, AddressCity, AddressState, AddressZip, Website, Email, Phone1Label, Phone1Value, Phone2Label, Phone2Value, Phone3Label, Phone3Value, Custom1Label, Custom1Value, Custom2Label, Custom2Value}
            rowCompanyInfoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCompanyInfoRow)
            Return rowCompanyInfoRow
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function FindByID(ByVal ID As Integer) As CompanyInfoRow
            Return CType(Me.Rows.Find(New Object() {ID}), CompanyInfoRow)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CompanyInfoDataTable = CType(MyBase.Clone, CompanyInfoDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CompanyInfoDataTable()
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnContactName = MyBase.Columns("ContactName")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnLogoData = MyBase.Columns("LogoData")
            Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
            Me.columnTagline = MyBase.Columns("Tagline")
            Me.columnAddressStreet = MyBase.Columns("AddressStreet")
            Me.columnAddressCity = MyBase.Columns("AddressCity")
            Me.columnAddressState = MyBase.Columns("AddressState")
            Me.columnAddressZip = MyBase.Columns("AddressZip")
            Me.columnWebsite = MyBase.Columns("Website")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnPhone1Label = MyBase.Columns("Phone1Label")
            Me.columnPhone1Value = MyBase.Columns("Phone1Value")
            Me.columnPhone2Label = MyBase.Columns("Phone2Label")
            Me.columnPhone2Value = MyBase.Columns("Phone2Value")
            Me.columnPhone3Label = MyBase.Columns("Phone3Label")
            Me.columnPhone3Value = MyBase.Columns("Phone3Value")
            Me.columnCustom1Label = MyBase.Columns("Custom1Label")
            Me.columnCustom1Value = MyBase.Columns("Custom1Value")
            Me.columnCustom2Label = MyBase.Columns("Custom2Label")
            Me.columnCustom2Value = MyBase.Columns("Custom2Value")
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnContactName = New Global.System.Data.DataColumn("ContactName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactName)
            Me.columnCompanyName = New Global.System.Data.DataColumn("CompanyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnLogoData = New Global.System.Data.DataColumn("LogoData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogoData)
            Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVirtualColumnsXML)
            Me.columnTagline = New Global.System.Data.DataColumn("Tagline", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagline)
            Me.columnAddressStreet = New Global.System.Data.DataColumn("AddressStreet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressStreet)
            Me.columnAddressCity = New Global.System.Data.DataColumn("AddressCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressCity)
            Me.columnAddressState = New Global.System.Data.DataColumn("AddressState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressState)
            Me.columnAddressZip = New Global.System.Data.DataColumn("AddressZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressZip)
            Me.columnWebsite = New Global.System.Data.DataColumn("Website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebsite)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnPhone1Label = New Global.System.Data.DataColumn("Phone1Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone1Label)
            Me.columnPhone1Value = New Global.System.Data.DataColumn("Phone1Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone1Value)
            Me.columnPhone2Label = New Global.System.Data.DataColumn("Phone2Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone2Label)
            Me.columnPhone2Value = New Global.System.Data.DataColumn("Phone2Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone2Value)
            Me.columnPhone3Label = New Global.System.Data.DataColumn("Phone3Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone3Label)
            Me.columnPhone3Value = New Global.System.Data.DataColumn("Phone3Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone3Value)
            Me.columnCustom1Label = New Global.System.Data.DataColumn("Custom1Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom1Label)
            Me.columnCustom1Value = New Global.System.Data.DataColumn("Custom1Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom1Value)
            Me.columnCustom2Label = New Global.System.Data.DataColumn("Custom2Label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom2Label)
            Me.columnCustom2Value = New Global.System.Data.DataColumn("Custom2Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom2Value)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
            Me.columnID.DefaultValue = CType(0, Integer)
            Me.columnContactName.AllowDBNull = False
            Me.columnContactName.DefaultValue = CType("", String)
            Me.columnContactName.MaxLength = 64
            Me.columnCompanyName.AllowDBNull = False
            Me.columnCompanyName.DefaultValue = CType("", String)
            Me.columnCompanyName.MaxLength = 64
            Me.columnVirtualColumnsXML.MaxLength = 2147483647
            Me.columnTagline.DefaultValue = CType("", String)
            Me.columnTagline.MaxLength = 128
            Me.columnAddressStreet.DefaultValue = CType("", String)
            Me.columnAddressStreet.MaxLength = 128
            Me.columnAddressCity.DefaultValue = CType("", String)
            Me.columnAddressCity.MaxLength = 64
            Me.columnAddressState.DefaultValue = CType("", String)
            Me.columnAddressState.MaxLength = 32
            Me.columnAddressZip.DefaultValue = CType("", String)
            Me.columnAddressZip.MaxLength = 16
            Me.columnWebsite.DefaultValue = CType("", String)
            Me.columnWebsite.MaxLength = 128
            Me.columnEmail.DefaultValue = CType("", String)
            Me.columnEmail.MaxLength = 128
            Me.columnPhone1Label.DefaultValue = CType("Toll-Free", String)
            Me.columnPhone1Label.MaxLength = 32
            Me.columnPhone1Value.DefaultValue = CType("", String)
            Me.columnPhone1Value.MaxLength = 32
            Me.columnPhone2Label.DefaultValue = CType("Phone", String)
            Me.columnPhone2Label.MaxLength = 32
            Me.columnPhone2Value.DefaultValue = CType("", String)
            Me.columnPhone2Value.MaxLength = 32
            Me.columnPhone3Label.Caption = "Phone2Label"
            Me.columnPhone3Label.DefaultValue = CType("Fax", String)
            Me.columnPhone3Label.MaxLength = 32
            Me.columnPhone3Value.Caption = "Phone2Value"
            Me.columnPhone3Value.DefaultValue = CType("", String)
            Me.columnPhone3Value.MaxLength = 32
            Me.columnCustom1Label.DefaultValue = CType("Custom 1", String)
            Me.columnCustom1Label.MaxLength = 32
            Me.columnCustom1Value.DefaultValue = CType("", String)
            Me.columnCustom1Value.MaxLength = 64
            Me.columnCustom2Label.DefaultValue = CType("Custom 2", String)
            Me.columnCustom2Label.MaxLength = 32
            Me.columnCustom2Value.DefaultValue = CType("", String)
            Me.columnCustom2Value.MaxLength = 64
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function NewCompanyInfoRow() As CompanyInfoRow
            Return CType(Me.NewRow, CompanyInfoRow)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CompanyInfoRow(builder)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CompanyInfoRow)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CompanyInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent CompanyInfoRowChanged(Me, New CompanyInfoRowChangeEvent(CType(e.Row, CompanyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CompanyInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent CompanyInfoRowChanging(Me, New CompanyInfoRowChangeEvent(CType(e.Row, CompanyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CompanyInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent CompanyInfoRowDeleted(Me, New CompanyInfoRowChangeEvent(CType(e.Row, CompanyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CompanyInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent CompanyInfoRowDeleting(Me, New CompanyInfoRowChangeEvent(CType(e.Row, CompanyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub RemoveCompanyInfoRow(ByVal row As CompanyInfoRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As CompanyInfoAccess = New CompanyInfoAccess()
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
            attribute2.FixedValue = "CompanyInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function

        Public Overrides Sub EndInit()
            MyBase.EndInit()
            VirtualColumnManager = New BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, VirtualColumnsXMLColumn, TaglineColumn, AddressStreetColumn, AddressCityColumn, _
                                        AddressStateColumn, AddressStateColumn, AddressZipColumn, WebsiteColumn, EmailColumn, _
                                        Phone1LabelColumn, Phone1ValueColumn, Phone2LabelColumn, Phone2ValueColumn, Phone3LabelColumn, Phone3ValueColumn, _
                                        Custom1LabelColumn, Custom1ValueColumn, Custom2LabelColumn, Custom2ValueColumn)
        End Sub

        Public Overloads Function AddCompanyInfoRow(ByVal ID As Integer) As CompanyInfoRow
            Dim rowCompanyInfoRow As CompanyInfoRow = CType(NewCompanyInfoRow(), CompanyInfoRow)
            rowCompanyInfoRow.ID = ID
            AddCompanyInfoRow(rowCompanyInfoRow)
            Return rowCompanyInfoRow
        End Function

        Protected VirtualColumnManager As BriroZo.DAL.VirtualColumns.VirtualColumnManager

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class CompanyInfoRow
        Inherits Global.System.Data.DataRow

        Private tableCompanyInfo As CompanyInfoDataTable

        Public ReadOnly CompanyAddress As New BriroZo.Objects.Address(Me)

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCompanyInfo = CType(Me.Table, CompanyInfoDataTable)
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCompanyInfo.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCompanyInfo.IDColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property ContactName() As String
            Get
                Return CType(Me(Me.tableCompanyInfo.ContactNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.ContactNameColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property CompanyName() As String
            Get
                Return CType(Me(Me.tableCompanyInfo.CompanyNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.CompanyNameColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property LogoData() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableCompanyInfo.LogoDataColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogoData' in table 'CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value() As Byte)
                Me(Me.tableCompanyInfo.LogoDataColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property VirtualColumnsXML() As String
            Get
                Try
                    Return CType(Me(Me.tableCompanyInfo.VirtualColumnsXMLColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'CompanyInfo' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.VirtualColumnsXMLColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Tagline() As String
            Get
                If Me.IsTaglineNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.TaglineColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.TaglineColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property AddressStreet() As String
            Get
                If Me.IsAddressStreetNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.AddressStreetColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.AddressStreetColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property AddressCity() As String
            Get
                If Me.IsAddressCityNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.AddressCityColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.AddressCityColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property AddressState() As String
            Get
                If Me.IsAddressStateNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.AddressStateColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.AddressStateColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property AddressZip() As String
            Get
                If Me.IsAddressZipNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.AddressZipColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.AddressZipColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Website() As String
            Get
                If Me.IsWebsiteNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.WebsiteColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.WebsiteColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Email() As String
            Get
                If Me.IsEmailNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.EmailColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.EmailColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Phone1Label() As String
            Get
                If Me.IsPhone1LabelNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Phone1LabelColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Phone1LabelColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Phone1Value() As String
            Get
                If Me.IsPhone1ValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Phone1ValueColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Phone1ValueColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Phone2Label() As String
            Get
                If Me.IsPhone2LabelNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Phone2LabelColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Phone2LabelColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Phone2Value() As String
            Get
                If Me.IsPhone2ValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Phone2ValueColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Phone2ValueColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Phone3Label() As String
            Get
                If Me.IsPhone3LabelNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Phone3LabelColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Phone3LabelColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Phone3Value() As String
            Get
                If Me.IsPhone3ValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Phone3ValueColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Phone3ValueColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Custom1Label() As String
            Get
                If Me.IsCustom1LabelNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Custom1LabelColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Custom1LabelColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Custom1Value() As String
            Get
                If Me.IsCustom1ValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Custom1ValueColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Custom1ValueColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Custom2Label() As String
            Get
                If Me.IsCustom2LabelNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Custom2LabelColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Custom2LabelColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Property Custom2Value() As String
            Get
                If Me.IsCustom2ValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCompanyInfo.Custom2ValueColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableCompanyInfo.Custom2ValueColumn) = value
            End Set
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsLogoDataNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.LogoDataColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetLogoDataNull()
            Me(Me.tableCompanyInfo.LogoDataColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.VirtualColumnsXMLColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableCompanyInfo.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsTaglineNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.TaglineColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetTaglineNull()
            Me(Me.tableCompanyInfo.TaglineColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsAddressStreetNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.AddressStreetColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetAddressStreetNull()
            Me(Me.tableCompanyInfo.AddressStreetColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsAddressCityNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.AddressCityColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetAddressCityNull()
            Me(Me.tableCompanyInfo.AddressCityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsAddressStateNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.AddressStateColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetAddressStateNull()
            Me(Me.tableCompanyInfo.AddressStateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsAddressZipNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.AddressZipColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetAddressZipNull()
            Me(Me.tableCompanyInfo.AddressZipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsWebsiteNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.WebsiteColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetWebsiteNull()
            Me(Me.tableCompanyInfo.WebsiteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.EmailColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetEmailNull()
            Me(Me.tableCompanyInfo.EmailColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsPhone1LabelNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Phone1LabelColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetPhone1LabelNull()
            Me(Me.tableCompanyInfo.Phone1LabelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsPhone1ValueNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Phone1ValueColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetPhone1ValueNull()
            Me(Me.tableCompanyInfo.Phone1ValueColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsPhone2LabelNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Phone2LabelColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetPhone2LabelNull()
            Me(Me.tableCompanyInfo.Phone2LabelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsPhone2ValueNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Phone2ValueColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetPhone2ValueNull()
            Me(Me.tableCompanyInfo.Phone2ValueColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsPhone3LabelNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Phone3LabelColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetPhone3LabelNull()
            Me(Me.tableCompanyInfo.Phone3LabelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsPhone3ValueNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Phone3ValueColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetPhone3ValueNull()
            Me(Me.tableCompanyInfo.Phone3ValueColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsCustom1LabelNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Custom1LabelColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetCustom1LabelNull()
            Me(Me.tableCompanyInfo.Custom1LabelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsCustom1ValueNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Custom1ValueColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetCustom1ValueNull()
            Me(Me.tableCompanyInfo.Custom1ValueColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsCustom2LabelNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Custom2LabelColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetCustom2LabelNull()
            Me(Me.tableCompanyInfo.Custom2LabelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Function IsCustom2ValueNull() As Boolean
            Return Me.IsNull(Me.tableCompanyInfo.Custom2ValueColumn)
        End Function

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub SetCustom2ValueNull()
            Me(Me.tableCompanyInfo.Custom2ValueColumn) = Global.System.Convert.DBNull
        End Sub

        Public Sub Save()
            Dim ta As DorraNex.Common.DAL.CompanyInfoAccessTableAdapters.CompanyInfoTableAdapter
            ta = New DorraNex.Common.DAL.CompanyInfoAccessTableAdapters.CompanyInfoTableAdapter()
            Try
                ta.Update(Me)
            Finally
                ta.Dispose()
                ta = Nothing
            End Try
        End Sub

        Public Sub Reset()
            Me.RejectChanges()
            _Logo = Nothing
        End Sub

        Friend _Logo As Image
        Public Property Logo() As System.Drawing.Image
            Get
                If _Logo Is Nothing AndAlso (Not IsLogoDataNull()) Then
                    _Logo = BriroZo.Utils.GDI.CreateImageFromByteArray(LogoData)
                End If
                Return _Logo
            End Get
            Set(ByVal Value As System.Drawing.Image)
                If Value Is Nothing Then
                    _Logo = Nothing
                    SetLogoDataNull()
                Else
                    _Logo = Value
                    LogoData = BriroZo.Utils.GDI.CreateByteArrayFromImage(Value, Imaging.ImageFormat.Jpeg)
                End If
            End Set
        End Property

        Public ReadOnly Property FormattedPhone(ByVal LineFormatStyle As BriroZo.Enums.LineFormatStyle) As String
            Get
                Dim sb As New System.Text.StringBuilder
                AppendPhoneNumber(sb, Phone1Label, Phone1Value, LineFormatStyle)
                AppendPhoneNumber(sb, Phone2Label, Phone2Value, LineFormatStyle)
                AppendPhoneNumber(sb, Phone3Label, Phone3Value, LineFormatStyle)
                Return sb.ToString()
            End Get
        End Property
        Private Sub AppendPhoneNumber(ByVal sb As System.Text.StringBuilder, ByVal Label As String, ByVal Number As String, ByVal LineFormatStyle As BriroZo.Enums.LineFormatStyle)

            If Label Is Nothing Then Throw New ArgumentNullException("Label")
            If Number Is Nothing Then Throw New ArgumentNullException("Number")

            Number = Number.Trim()
            If Number.Length = 0 Then Exit Sub
            With sb
                If LineFormatStyle = BriroZo.Enums.LineFormatStyle.SingleLine Then
                    If .Length > 0 Then .Append("  |  ")
                    If Label.Length > 0 Then
                        .Append(Label & ": ")
                    End If
                    .Append(Number)
                Else
                    If .Length > 0 Then .Append(vbCrLf)
                    .Append(Number)
                    If Label.Length > 0 Then .Append(" - " & Label)
                End If
            End With
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class CompanyInfoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CompanyInfoRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Sub New(ByVal row As CompanyInfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Row() As CompanyInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
