Option Compare Text
Option Explicit On
Option Infer Off
Option Strict On

Imports DorraNex.Common.DAL.AffiliationsAccessTableAdapters
Imports DorraNex.Common.DAL

Namespace DAL
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Xml.Serialization.XmlRootAttribute("AffiliationsAccess"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Partial Public Class AffiliationsAccess
	Inherits Global.System.Data.DataSet

	Private tableAffiliations As AffiliationsDataTable

	Private tableAffiliationThumbnails As AffiliationThumbnailsDataTable

	Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Public Sub New()
		MyBase.New()
		Me.BeginInit()
		Me.InitClass()
		Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
		AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
		AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
		Me.EndInit()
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
			If (Not (ds.Tables("Affiliations")) Is Nothing) Then
				MyBase.Tables.Add(New AffiliationsDataTable(ds.Tables("Affiliations")))
			End If
			If (Not (ds.Tables("AffiliationThumbnails")) Is Nothing) Then
				MyBase.Tables.Add(New AffiliationThumbnailsDataTable(ds.Tables("AffiliationThumbnails")))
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
		AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
		AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content), _
	 Global.System.ComponentModel.Browsable(False)> _
	Public ReadOnly Property Affiliations() As AffiliationsDataTable
		Get
			Return Me.tableAffiliations
		End Get
	End Property

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content), _
	 Global.System.ComponentModel.Browsable(False)> _
	Public ReadOnly Property AffiliationThumbnails() As AffiliationThumbnailsDataTable
		Get
			Return Me.tableAffiliationThumbnails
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
		Dim cln As AffiliationsAccess = CType(MyBase.Clone, AffiliationsAccess)
		cln.InitVars()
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
			If (Not (ds.Tables("Affiliations")) Is Nothing) Then
				MyBase.Tables.Add(New AffiliationsDataTable(ds.Tables("Affiliations")))
			End If
			If (Not (ds.Tables("AffiliationThumbnails")) Is Nothing) Then
				MyBase.Tables.Add(New AffiliationThumbnailsDataTable(ds.Tables("AffiliationThumbnails")))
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
		Me.tableAffiliations = CType(MyBase.Tables("Affiliations"), AffiliationsDataTable)
		If (initTable = True) Then
			If (Not (Me.tableAffiliations) Is Nothing) Then
				Me.tableAffiliations.InitVars()
			End If
		End If
		Me.tableAffiliationThumbnails = CType(MyBase.Tables("AffiliationThumbnails"), AffiliationThumbnailsDataTable)
		If (initTable = True) Then
			If (Not (Me.tableAffiliationThumbnails) Is Nothing) Then
				Me.tableAffiliationThumbnails.InitVars()
			End If
		End If
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Sub InitClass()
		Me.DataSetName = "AffiliationsAccess"
		Me.Prefix = ""
		Me.Namespace = "http://tempuri.org/_AffiliationsAccess.xsd"
		Me.EnforceConstraints = True
		Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
		Me.tableAffiliations = New AffiliationsDataTable()
		MyBase.Tables.Add(Me.tableAffiliations)
		Me.tableAffiliationThumbnails = New AffiliationThumbnailsDataTable()
		MyBase.Tables.Add(Me.tableAffiliationThumbnails)
	End Sub

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function ShouldSerializeAffiliations() As Boolean
		Return False
	End Function

	<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Private Function ShouldSerializeAffiliationThumbnails() As Boolean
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
		Dim ds As AffiliationsAccess = New AffiliationsAccess()
		Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
		Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
		xs.Add(ds.GetSchemaSerializable)
		Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
		any1.Namespace = ds.Namespace
		sequence.Items.Add(any1)
		type.Particle = sequence
		Return type
	End Function

	Public Delegate Sub AffiliationsRowChangeEventHandler(ByVal sender As Object, ByVal e As AffiliationsRowChangeEvent)

	Public Delegate Sub AffiliationThumbnailsRowChangeEventHandler(ByVal sender As Object, ByVal e As AffiliationThumbnailsRowChangeEvent)

	'''<summary>
	''' Represents the strongly named DataTable class.
	'''</summary>
	<Global.System.Serializable(), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
	 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
	Partial Public Class AffiliationsDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		Private columnID As Global.System.Data.DataColumn

		Private columnCaption As Global.System.Data.DataColumn

		Private columnSort As Global.System.Data.DataColumn

		Private columnImageData As Global.System.Data.DataColumn

		Private columnThumbnailData As Global.System.Data.DataColumn

		Private columnSelected As Global.System.Data.DataColumn

		Private columnVirtualColumnsXML As Global.System.Data.DataColumn

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New()
			MyBase.New()
			Me.TableName = "Affiliations"
			Me.BeginInit()
			Me.InitClass()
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
		Public ReadOnly Property CaptionColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnCaption
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSort
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property ImageDataColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnImageData
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property ThumbnailDataColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnThumbnailData
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSelected
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnVirtualColumnsXML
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
		Public Default ReadOnly Property Item(ByVal index As Integer) As AffiliationsRow
			Get
				Return CType(Me.Rows(index), AffiliationsRow)
			End Get
		End Property

		Public Event AffiliationsRowChanging As AffiliationsRowChangeEventHandler

		Public Event AffiliationsRowChanged As AffiliationsRowChangeEventHandler

		Public Event AffiliationsRowDeleting As AffiliationsRowChangeEventHandler

		Public Event AffiliationsRowDeleted As AffiliationsRowChangeEventHandler

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Sub AddAffiliationsRow(ByVal row As AffiliationsRow)
			Me.Rows.Add(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Function AddAffiliationsRow(ByVal Caption As String, ByVal Sort As Integer, ByVal ImageData() As Byte, ByVal ThumbnailData() As Byte, ByVal Selected As Boolean, ByVal VirtualColumnsXML As String) As AffiliationsRow
			Dim rowAffiliationsRow As AffiliationsRow = CType(Me.NewRow, AffiliationsRow)
			Dim columnValuesArray() As Object = New Object() {Nothing, Caption, Sort, ImageData, ThumbnailData, Selected, VirtualColumnsXML}
			rowAffiliationsRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowAffiliationsRow)
			Return rowAffiliationsRow
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function FindByID(ByVal ID As Integer) As AffiliationsRow
			Return CType(Me.Rows.Find(New Object() {ID}), AffiliationsRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As AffiliationsDataTable = CType(MyBase.Clone, AffiliationsDataTable)
			cln.InitVars()
			Return cln
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New AffiliationsDataTable()
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub InitVars()
			Me.columnID = MyBase.Columns("ID")
			Me.columnCaption = MyBase.Columns("Caption")
			Me.columnSort = MyBase.Columns("Sort")
			Me.columnImageData = MyBase.Columns("ImageData")
			Me.columnThumbnailData = MyBase.Columns("ThumbnailData")
			Me.columnSelected = MyBase.Columns("Selected")
			Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Private Sub InitClass()
			Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnID)
			Me.columnCaption = New Global.System.Data.DataColumn("Caption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnCaption)
			Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSort)
			Me.columnImageData = New Global.System.Data.DataColumn("ImageData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnImageData)
			Me.columnThumbnailData = New Global.System.Data.DataColumn("ThumbnailData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnThumbnailData)
			Me.columnSelected = New Global.System.Data.DataColumn("Selected", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSelected)
			Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnVirtualColumnsXML)
			Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))
			Me.columnID.AutoIncrement = True
			Me.columnID.AutoIncrementSeed = -1
			Me.columnID.AutoIncrementStep = -1
			Me.columnID.AllowDBNull = False
			Me.columnID.ReadOnly = True
			Me.columnID.Unique = True
			Me.columnCaption.AllowDBNull = False
			Me.columnCaption.MaxLength = 64
			Me.columnSort.AllowDBNull = False
			Me.columnImageData.AllowDBNull = False
			Me.columnThumbnailData.AllowDBNull = False
			Me.columnSelected.AllowDBNull = False
			Me.columnVirtualColumnsXML.MaxLength = 2147483647
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function NewAffiliationsRow() As AffiliationsRow
			Return CType(Me.NewRow, AffiliationsRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New AffiliationsRow(builder)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(AffiliationsRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.AffiliationsRowChangedEvent) Is Nothing) Then
				RaiseEvent AffiliationsRowChanged(Me, New AffiliationsRowChangeEvent(CType(e.Row, AffiliationsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.AffiliationsRowChangingEvent) Is Nothing) Then
				RaiseEvent AffiliationsRowChanging(Me, New AffiliationsRowChangeEvent(CType(e.Row, AffiliationsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.AffiliationsRowDeletedEvent) Is Nothing) Then
				RaiseEvent AffiliationsRowDeleted(Me, New AffiliationsRowChangeEvent(CType(e.Row, AffiliationsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.AffiliationsRowDeletingEvent) Is Nothing) Then
				RaiseEvent AffiliationsRowDeleting(Me, New AffiliationsRowChangeEvent(CType(e.Row, AffiliationsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub RemoveAffiliationsRow(ByVal row As AffiliationsRow)
			Me.Rows.Remove(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
			Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
			Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
			Dim ds As AffiliationsAccess = New AffiliationsAccess()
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
			attribute2.FixedValue = "AffiliationsDataTable"
			type.Attributes.Add(attribute2)
			type.Particle = sequence
			Return type
		End Function

	End Class

	'''<summary>
	'''Represents the strongly named DataTable class.
	'''</summary>
	<Global.System.Serializable(), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
	 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
	Partial Public Class AffiliationThumbnailsDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		Private columnID As Global.System.Data.DataColumn

		Private columnCaption As Global.System.Data.DataColumn

		Private columnSort As Global.System.Data.DataColumn

		Private columnThumbnailData As Global.System.Data.DataColumn

		Private columnSelected As Global.System.Data.DataColumn

		Private columnVirtualColumnsXML As Global.System.Data.DataColumn

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New()
			MyBase.New()
			Me.TableName = "AffiliationThumbnails"
			Me.BeginInit()
			Me.InitClass()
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
		Public ReadOnly Property CaptionColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnCaption
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property SortColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSort
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property ThumbnailDataColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnThumbnailData
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property SelectedColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnSelected
			End Get
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
			Get
				Return Me.columnVirtualColumnsXML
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
		Public Default ReadOnly Property Item(ByVal index As Integer) As AffiliationThumbnailsRow
			Get
				Return CType(Me.Rows(index), AffiliationThumbnailsRow)
			End Get
		End Property

		Public Event AffiliationThumbnailsRowChanging As AffiliationThumbnailsRowChangeEventHandler

		Public Event AffiliationThumbnailsRowChanged As AffiliationThumbnailsRowChangeEventHandler

		Public Event AffiliationThumbnailsRowDeleting As AffiliationThumbnailsRowChangeEventHandler

		Public Event AffiliationThumbnailsRowDeleted As AffiliationThumbnailsRowChangeEventHandler

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Sub AddAffiliationThumbnailsRow(ByVal row As AffiliationThumbnailsRow)
			Me.Rows.Add(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overloads Function AddAffiliationThumbnailsRow(ByVal Caption As String, ByVal Sort As Integer, ByVal ThumbnailData() As Byte, ByVal Selected As Boolean, ByVal VirtualColumnsXML As String) As AffiliationThumbnailsRow
			Dim rowAffiliationThumbnailsRow As AffiliationThumbnailsRow = CType(Me.NewRow, AffiliationThumbnailsRow)
			Dim columnValuesArray() As Object = New Object() {Nothing, Caption, Sort, ThumbnailData, Selected, VirtualColumnsXML}
			rowAffiliationThumbnailsRow.ItemArray = columnValuesArray
			Me.Rows.Add(rowAffiliationThumbnailsRow)
			Return rowAffiliationThumbnailsRow
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function FindByID(ByVal ID As Integer) As AffiliationThumbnailsRow
			Return CType(Me.Rows.Find(New Object() {ID}), AffiliationThumbnailsRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Overrides Function Clone() As Global.System.Data.DataTable
			Dim cln As AffiliationThumbnailsDataTable = CType(MyBase.Clone, AffiliationThumbnailsDataTable)
			cln.InitVars()
			Return cln
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
			Return New AffiliationThumbnailsDataTable()
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub InitVars()
			Me.columnID = MyBase.Columns("ID")
			Me.columnCaption = MyBase.Columns("Caption")
			Me.columnSort = MyBase.Columns("Sort")
			Me.columnThumbnailData = MyBase.Columns("ThumbnailData")
			Me.columnSelected = MyBase.Columns("Selected")
			Me.columnVirtualColumnsXML = MyBase.Columns("VirtualColumnsXML")
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Private Sub InitClass()
			Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnID)
			Me.columnCaption = New Global.System.Data.DataColumn("Caption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnCaption)
			Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSort)
			Me.columnThumbnailData = New Global.System.Data.DataColumn("ThumbnailData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnThumbnailData)
			Me.columnSelected = New Global.System.Data.DataColumn("Selected", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSelected)
			Me.columnVirtualColumnsXML = New Global.System.Data.DataColumn("VirtualColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnVirtualColumnsXML)
			Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))
			Me.columnID.AutoIncrement = True
			Me.columnID.AllowDBNull = False
			Me.columnID.ReadOnly = True
			Me.columnID.Unique = True
			Me.columnCaption.AllowDBNull = False
			Me.columnCaption.MaxLength = 64
			Me.columnSort.AllowDBNull = False
			Me.columnThumbnailData.AllowDBNull = False
			Me.columnSelected.AllowDBNull = False
			Me.columnVirtualColumnsXML.MaxLength = 2147483647
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function NewAffiliationThumbnailsRow() As AffiliationThumbnailsRow
			Return CType(Me.NewRow, AffiliationThumbnailsRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New AffiliationThumbnailsRow(builder)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(AffiliationThumbnailsRow)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If (Not (Me.AffiliationThumbnailsRowChangedEvent) Is Nothing) Then
				RaiseEvent AffiliationThumbnailsRowChanged(Me, New AffiliationThumbnailsRowChangeEvent(CType(e.Row, AffiliationThumbnailsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			If (Not (Me.AffiliationThumbnailsRowChangingEvent) Is Nothing) Then
				RaiseEvent AffiliationThumbnailsRowChanging(Me, New AffiliationThumbnailsRowChangeEvent(CType(e.Row, AffiliationThumbnailsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			If (Not (Me.AffiliationThumbnailsRowDeletedEvent) Is Nothing) Then
				RaiseEvent AffiliationThumbnailsRowDeleted(Me, New AffiliationThumbnailsRowChangeEvent(CType(e.Row, AffiliationThumbnailsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			If (Not (Me.AffiliationThumbnailsRowDeletingEvent) Is Nothing) Then
				RaiseEvent AffiliationThumbnailsRowDeleting(Me, New AffiliationThumbnailsRowChangeEvent(CType(e.Row, AffiliationThumbnailsRow), e.Action))
			End If
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub RemoveAffiliationThumbnailsRow(ByVal row As AffiliationThumbnailsRow)
			Me.Rows.Remove(row)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
			Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
			Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
			Dim ds As AffiliationsAccess = New AffiliationsAccess()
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
			attribute2.FixedValue = "AffiliationThumbnailsDataTable"
			type.Attributes.Add(attribute2)
			type.Particle = sequence
			Return type
		End Function

	End Class

	'''<summary>
	''' Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Partial Public Class AffiliationsRow
		Inherits Global.System.Data.DataRow
		Private tableAffiliations As AffiliationsDataTable

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tableAffiliations = CType(Me.Table, AffiliationsDataTable)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property ID() As Integer
			Get
				Return CType(Me(Me.tableAffiliations.IDColumn), Integer)
			End Get
			Set(ByVal value As Integer)
				Me(Me.tableAffiliations.IDColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Caption() As String
			Get
				Return CType(Me(Me.tableAffiliations.CaptionColumn), String)
			End Get
			Set(ByVal value As String)
				Me(Me.tableAffiliations.CaptionColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Sort() As Integer
			Get
				Return CType(Me(Me.tableAffiliations.SortColumn), Integer)
			End Get
			Set(ByVal value As Integer)
				Me(Me.tableAffiliations.SortColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property ImageData() As Byte()
			Get
				Return CType(Me(Me.tableAffiliations.ImageDataColumn), Byte())
			End Get
			Set(ByVal value() As Byte)
				Me(Me.tableAffiliations.ImageDataColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property ThumbnailData() As Byte()
			Get
				Return CType(Me(Me.tableAffiliations.ThumbnailDataColumn), Byte())
			End Get
			Set(ByVal value() As Byte)
				Me(Me.tableAffiliations.ThumbnailDataColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Selected() As Boolean
			Get
				Return CType(Me(Me.tableAffiliations.SelectedColumn), Boolean)
			End Get
			Set(ByVal value As Boolean)
				Me(Me.tableAffiliations.SelectedColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property VirtualColumnsXML() As String
			Get
				Try
					Return CType(Me(Me.tableAffiliations.VirtualColumnsXMLColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'Affiliations' is DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableAffiliations.VirtualColumnsXMLColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsVirtualColumnsXMLNull() As Boolean
			Return Me.IsNull(Me.tableAffiliations.VirtualColumnsXMLColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetVirtualColumnsXMLNull()
			Me(Me.tableAffiliations.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
		End Sub

		Public Overrides Function ToString() As String
			Return Me.Caption
		End Function

	End Class

	'''<summary>
	''' Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Partial Public Class AffiliationThumbnailsRow
		Inherits Global.System.Data.DataRow
		Private tableAffiliationThumbnails As AffiliationThumbnailsDataTable

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tableAffiliationThumbnails = CType(Me.Table, AffiliationThumbnailsDataTable)
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property ID() As Integer
			Get
				Return CType(Me(Me.tableAffiliationThumbnails.IDColumn), Integer)
			End Get
			Set(ByVal value As Integer)
				Me(Me.tableAffiliationThumbnails.IDColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Caption() As String
			Get
				Return CType(Me(Me.tableAffiliationThumbnails.CaptionColumn), String)
			End Get
			Set(ByVal value As String)
				Me(Me.tableAffiliationThumbnails.CaptionColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Sort() As Integer
			Get
				Return CType(Me(Me.tableAffiliationThumbnails.SortColumn), Integer)
			End Get
			Set(ByVal value As Integer)
				Me(Me.tableAffiliationThumbnails.SortColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property ThumbnailData() As Byte()
			Get
				Return CType(Me(Me.tableAffiliationThumbnails.ThumbnailDataColumn), Byte())
			End Get
			Set(ByVal value() As Byte)
				Me(Me.tableAffiliationThumbnails.ThumbnailDataColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property Selected() As Boolean
			Get
				Return CType(Me(Me.tableAffiliationThumbnails.SelectedColumn), Boolean)
			End Get
			Set(ByVal value As Boolean)
				Me(Me.tableAffiliationThumbnails.SelectedColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Property VirtualColumnsXML() As String
			Get
				Try
					Return CType(Me(Me.tableAffiliationThumbnails.VirtualColumnsXMLColumn), String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'AffiliationThumbnails' is DBNull.", e)
				End Try
			End Get
			Set(ByVal value As String)
				Me(Me.tableAffiliationThumbnails.VirtualColumnsXMLColumn) = value
			End Set
		End Property

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Function IsVirtualColumnsXMLNull() As Boolean
			Return Me.IsNull(Me.tableAffiliationThumbnails.VirtualColumnsXMLColumn)
		End Function

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub SetVirtualColumnsXMLNull()
			Me(Me.tableAffiliationThumbnails.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
		End Sub

	End Class

	'''<summary>
	''' Row event argument class
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class AffiliationsRowChangeEvent
		Inherits Global.System.EventArgs
		Private eventRow As AffiliationsRow

		Private eventAction As Global.System.Data.DataRowAction

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New(ByVal row As AffiliationsRow, ByVal action As Global.System.Data.DataRowAction)
			MyBase.New()
			Me.eventRow = row
			Me.eventAction = action
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Row() As AffiliationsRow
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

	'''<summary>
	''' Row event argument class
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
	Public Class AffiliationThumbnailsRowChangeEvent
		Inherits Global.System.EventArgs
		Private eventRow As AffiliationThumbnailsRow

		Private eventAction As Global.System.Data.DataRowAction

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public Sub New(ByVal row As AffiliationThumbnailsRow, ByVal action As Global.System.Data.DataRowAction)
			MyBase.New()
			Me.eventRow = row
			Me.eventAction = action
		End Sub

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
		Public ReadOnly Property Row() As AffiliationThumbnailsRow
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
End Namespace
