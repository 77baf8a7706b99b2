' Typed DataSet with one table, ExtendedPropertySets, whose rows are keyed by a data set name,
' table name and column name, each with an optional Properties string. The data set can be built
' new, rebuilt from a serialized schema, read from XML or cloned. After each of these, InitVars
' rebinds the cached table and column fields to whatever table the collection now holds. Typed
' rows and row-event arguments wrap the plain DataRow and events so that callers get named
' properties instead of indexing by column.
Option Strict Off

Namespace DataSets
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true)>  _
Public Class ExtendedPropertiesDataSet
    Inherits DataSet

    ''' <summary>
    ''' Cached typed view of the one table. InitVars refreshes it, and it becomes Nothing once the
    ''' table is removed.
    ''' </summary>
    Private tableExtendedPropertySets As ExtendedPropertySetsDataTable

    ''' <summary>
    ''' Builds the default schema first, then hooks both collection events so that later removals
    ''' rebind the cached fields through SchemaChanged.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass
        Dim schemaChangedDelegate As System.ComponentModel.CollectionChangeEventHandler
        schemaChangedDelegate = (New System.ComponentModel.CollectionChangeEventHandler(AddressOf Me.SchemaChanged))
        AddHandler Tables.CollectionChanged, schemaChangedDelegate
        AddHandler Relations.CollectionChanged, schemaChangedDelegate
    End Sub

    ''' <summary>
    ''' Deserialization constructor. If the stream carries an "XmlSchema" entry, the schema is read
    ''' into a scratch DataSet, copied onto this one and merged in. Otherwise the default schema is
    ''' built. GetSerializationData then loads the serialized contents. The handlers are hooked only
    ''' at the end, so building the schema does not trigger them.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim XMLSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (XMLSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            Dim schemaReader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(New System.IO.StringReader(XMLSchema))
            ' A Nothing resolver keeps the schema reader from resolving external references while
            ' it parses the embedded schema.
            schemaReader.XmlResolver = Nothing
            ds.ReadXmlSchema(schemaReader)
            If (Not (ds.Tables("ExtendedPropertySets")) Is Nothing) Then
                ' The typed table copies only the plain table's settings and has no columns yet.
                ' The following Merge adds the columns and constraints to it.
                Me.Tables.Add(New ExtendedPropertySetsDataTable(ds.Tables("ExtendedPropertySets")))
            End If
            DataSetName = ds.DataSetName
            Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Locale = ds.Locale
            CaseSensitive = ds.CaseSensitive
            EnforceConstraints = ds.EnforceConstraints
            ' Passing MissingSchemaAction.Add makes the merge add the scratch set's columns, keys
            ' and rows to the column-less typed table. Passing false means incoming values replace
            ' current ones.
            Merge(ds, false, System.Data.MissingSchemaAction.Add)
            ' Must come after Merge, because the columns that InitVars looks up by name only exist
            ' once the merge has added them.
            InitVars
        Else
            InitClass
        End If
        GetSerializationData(info, context)
        Dim schemaChangedDelegate As System.ComponentModel.CollectionChangeEventHandler
        schemaChangedDelegate = (New System.ComponentModel.CollectionChangeEventHandler(AddressOf Me.SchemaChanged))
        AddHandler Tables.CollectionChanged, schemaChangedDelegate
        AddHandler Relations.CollectionChanged, schemaChangedDelegate
    End Sub

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ExtendedPropertySets As ExtendedPropertySetsDataTable
        Get
            Return Me.tableExtendedPropertySets
        End Get
    End Property

    ''' <summary>
    ''' The base clone copies the schema into a new instance, but its cached fields are still empty.
    ''' InitVars binds them to the copy's own table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ExtendedPropertiesDataSet = CType(MyBase.Clone,ExtendedPropertiesDataSet)
        cln.InitVars
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and for Relations keeps these collections from being serialized as
    ''' properties, and the typed ExtendedPropertySets property is also marked as not serialized.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function

    ''' <summary>
    ''' Reset drops the current tables and data, then the same rebuild as the deserialization
    ''' constructor runs. This time schema and data both come from the one XML reader.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        Me.Reset
        Dim ds As DataSet = New DataSet
        ds.ReadXml(reader)
        If (Not (ds.Tables("ExtendedPropertySets")) Is Nothing) Then
            Me.Tables.Add(New ExtendedPropertySetsDataTable(ds.Tables("ExtendedPropertySets")))
        End If
        DataSetName = ds.DataSetName
        Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Locale = ds.Locale
        CaseSensitive = ds.CaseSensitive
        EnforceConstraints = ds.EnforceConstraints
        Merge(ds, false, System.Data.MissingSchemaAction.Add)
        InitVars
    End Sub

    ''' <summary>
    ''' Writes the schema into memory and parses it back. The stream is rewound first, because
    ''' otherwise the reader would start at the end and find nothing.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Looks the table up by name. When it is missing, the field becomes Nothing and the column
    ''' binding is skipped, so callers of ExtendedPropertySets must allow for Nothing after a
    ''' removal.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableExtendedPropertySets = CType(Me.Tables("ExtendedPropertySets"),ExtendedPropertySetsDataTable)
        If (Not (Me.tableExtendedPropertySets) Is Nothing) Then
            Me.tableExtendedPropertySets.InitVars
        End If
    End Sub

    ''' <summary>
    ''' Fixes the locale to en-US, makes string comparisons ignore case and turns constraint
    ''' checking on, then creates the one table with its columns.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ExtendedPropertiesDataSet"
        Prefix = ""
        Me.Namespace = ""
        Locale = New System.Globalization.CultureInfo("en-US")
        CaseSensitive = false
        EnforceConstraints = true
        Me.tableExtendedPropertySets = New ExtendedPropertySetsDataTable
        Me.Tables.Add(Me.tableExtendedPropertySets)
    End Sub

    Private Function ShouldSerializeExtendedPropertySets() As Boolean
        Return false
    End Function

    ''' <summary>
    ''' Only removals need a rebind, because after one the name lookup in InitVars returns Nothing
    ''' and the stale cached field is cleared.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    Public Delegate Sub ExtendedPropertySetsRowChangeEventHandler(ByVal sender As Object, ByVal e As ExtendedPropertySetsRowChangeEvent)

    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class ExtendedPropertySetsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnDataSetName As DataColumn

        Private columnTableName As DataColumn

        Private columnColumnName As DataColumn

        Private columnProperties As DataColumn

        Friend Sub New()
            MyBase.New("ExtendedPropertySets")
            InitClass
        End Sub

        ''' <summary>
        ''' Used when rebuilding from a schema. It copies case sensitivity, locale and namespace
        ''' only where the source table differs from its own data set, so otherwise the table
        ''' inherits this data set's values. The source table must belong to a DataSet, because
        ''' table.DataSet is read unchecked.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Prefix = table.Prefix
            MinimumCapacity = table.MinimumCapacity
            DisplayExpression = table.DisplayExpression
        End Sub

        <System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property DataSetNameColumn As DataColumn
            Get
                Return Me.columnDataSetName
            End Get
        End Property

        Friend ReadOnly Property TableNameColumn As DataColumn
            Get
                Return Me.columnTableName
            End Get
        End Property

        Friend ReadOnly Property ColumnNameColumn As DataColumn
            Get
                Return Me.columnColumnName
            End Get
        End Property

        Friend ReadOnly Property PropertiesColumn As DataColumn
            Get
                Return Me.columnProperties
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at index, and an index outside the row range throws from Rows.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ExtendedPropertySetsRow
            Get
                Return CType(Me.Rows(index),ExtendedPropertySetsRow)
            End Get
        End Property

        Public Event ExtendedPropertySetsRowChanging As ExtendedPropertySetsRowChangeEventHandler

        Public Event ExtendedPropertySetsRowDeleted As ExtendedPropertySetsRowChangeEventHandler

        Public Event ExtendedPropertySetsRowDeleting As ExtendedPropertySetsRowChangeEventHandler

        Public Event ExtendedPropertySetsRowChanged As ExtendedPropertySetsRowChangeEventHandler

        Public Overloads Sub AddExtendedPropertySetsRow(ByVal row As ExtendedPropertySetsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The value order must match the column order set in InitClass: data set, table, column,
        ''' properties. Rows.Add throws on a duplicate key or a Nothing key part, because of the
        ''' primary key and the AllowDBNull settings.
        ''' </summary>
        Public Overloads Function AddExtendedPropertySetsRow(ByVal DataSetName As String, ByVal TableName As String, ByVal ColumnName As String, ByVal Properties As String) As ExtendedPropertySetsRow
            Dim rowExtendedPropertySetsRow As ExtendedPropertySetsRow = CType(Me.NewRow,ExtendedPropertySetsRow)
            Dim columnValuesArray() As Object = New Object() {DataSetName, TableName, ColumnName, Properties}
            rowExtendedPropertySetsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowExtendedPropertySetsRow)
            Return rowExtendedPropertySetsRow
        End Function

        ''' <summary>
        ''' Uses the three-part primary key in the same order as the constraint and returns Nothing
        ''' when no row matches. Because CaseSensitive is False, ("sales", "ORDERS", "total") finds
        ''' a row stored as ("Sales", "Orders", "Total").
        ''' </summary>
        Public Function FindByDataSetNameTableNameColumnName(ByVal DataSetName As String, ByVal TableName As String, ByVal ColumnName As String) As ExtendedPropertySetsRow
            Return CType(Me.Rows.Find(New Object() {DataSetName, TableName, ColumnName}),ExtendedPropertySetsRow)
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base clone copies the columns, and InitVars then binds the copy's cached column
        ''' fields to them.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ExtendedPropertySetsDataTable = CType(MyBase.Clone,ExtendedPropertySetsDataTable)
            cln.InitVars
            Return cln
        End Function

        ''' <summary>
        ''' Lets base operations such as Clone create this typed table rather than a plain
        ''' DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New ExtendedPropertySetsDataTable
        End Function

        ''' <summary>
        ''' Binds the fields by column name, so any column missing after a rebuild leaves its field
        ''' as Nothing and later row property access fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnDataSetName = Me.Columns("DataSetName")
            Me.columnTableName = Me.Columns("TableName")
            Me.columnColumnName = Me.Columns("ColumnName")
            Me.columnProperties = Me.Columns("Properties")
        End Sub

        Private Sub InitClass()
            Me.columnDataSetName = New DataColumn("DataSetName", GetType(String), Nothing, System.Data.MappingType.Attribute)
            Me.Columns.Add(Me.columnDataSetName)
            Me.columnTableName = New DataColumn("TableName", GetType(String), Nothing, System.Data.MappingType.Attribute)
            Me.Columns.Add(Me.columnTableName)
            Me.columnColumnName = New DataColumn("ColumnName", GetType(String), Nothing, System.Data.MappingType.Attribute)
            Me.Columns.Add(Me.columnColumnName)
            Me.columnProperties = New DataColumn("Properties", GetType(String), Nothing, System.Data.MappingType.Attribute)
            Me.Columns.Add(Me.columnProperties)
            ' The final True makes this the table's primary key, which is what Rows.Find in
            ' FindByDataSetNameTableNameColumnName searches. The three key columns are then made
            ' non-nullable, and Properties alone may hold DBNull.
            Me.Constraints.Add(New UniqueConstraint("PK_ExtendedProperties", New DataColumn() {Me.columnDataSetName, Me.columnTableName, Me.columnColumnName}, true))
            Me.columnDataSetName.AllowDBNull = false
            Me.columnDataSetName.Namespace = ""
            Me.columnTableName.AllowDBNull = false
            Me.columnTableName.Namespace = ""
            Me.columnColumnName.AllowDBNull = false
            Me.columnColumnName.Namespace = ""
            Me.columnProperties.Namespace = ""
        End Sub

        Public Function NewExtendedPropertySetsRow() As ExtendedPropertySetsRow
            Return CType(Me.NewRow,ExtendedPropertySetsRow)
        End Function

        ''' <summary>
        ''' Makes NewRow and every row the table creates an ExtendedPropertySetsRow, so the casts
        ''' elsewhere in the class succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ExtendedPropertySetsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ExtendedPropertySetsRow)
        End Function

        ''' <summary>
        ''' The base handling runs first. The typed event is raised only when someone has
        ''' subscribed, which is checked through the compiler-generated event field. The same
        ''' pattern is used for changing, deleted and deleting.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ExtendedPropertySetsRowChangedEvent) Is Nothing) Then
                RaiseEvent ExtendedPropertySetsRowChanged(Me, New ExtendedPropertySetsRowChangeEvent(CType(e.Row,ExtendedPropertySetsRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ExtendedPropertySetsRowChangingEvent) Is Nothing) Then
                RaiseEvent ExtendedPropertySetsRowChanging(Me, New ExtendedPropertySetsRowChangeEvent(CType(e.Row,ExtendedPropertySetsRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ExtendedPropertySetsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ExtendedPropertySetsRowDeleted(Me, New ExtendedPropertySetsRowChangeEvent(CType(e.Row,ExtendedPropertySetsRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ExtendedPropertySetsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ExtendedPropertySetsRowDeleting(Me, New ExtendedPropertySetsRowChangeEvent(CType(e.Row,ExtendedPropertySetsRow), e.Action))
            End If
        End Sub

        Public Sub RemoveExtendedPropertySetsRow(ByVal row As ExtendedPropertySetsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class ExtendedPropertySetsRow
        Inherits DataRow

        Private tableExtendedPropertySets As ExtendedPropertySetsDataTable

        ''' <summary>
        ''' Caches the owning typed table so that the property accessors can reach its column
        ''' fields.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableExtendedPropertySets = CType(Me.Table,ExtendedPropertySetsDataTable)
        End Sub

        ''' <summary>
        ''' The three key accessors cast without a DBNull check, because the key columns reject
        ''' DBNull once a row is in the table.
        ''' </summary>
        Public Property DataSetName As String
            Get
                Return CType(Me(Me.tableExtendedPropertySets.DataSetNameColumn),String)
            End Get
            Set
                Me(Me.tableExtendedPropertySets.DataSetNameColumn) = value
            End Set
        End Property

        Public Property TableName As String
            Get
                Return CType(Me(Me.tableExtendedPropertySets.TableNameColumn),String)
            End Get
            Set
                Me(Me.tableExtendedPropertySets.TableNameColumn) = value
            End Set
        End Property

        Public Property ColumnName As String
            Get
                Return CType(Me(Me.tableExtendedPropertySets.ColumnNameColumn),String)
            End Get
            Set
                Me(Me.tableExtendedPropertySets.ColumnNameColumn) = value
            End Set
        End Property

        Public Property Properties As String
            Get
                ' The cast fails when the cell holds DBNull, and that failure is rethrown as
                ' StrongTypingException. Callers should test IsPropertiesNull first.
                Try
                    Return CType(Me(Me.tableExtendedPropertySets.PropertiesColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableExtendedPropertySets.PropertiesColumn) = value
            End Set
        End Property

        Public Function IsPropertiesNull() As Boolean
            Return Me.IsNull(Me.tableExtendedPropertySets.PropertiesColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull, which only Properties allows.
        ''' </summary>
        Public Sub SetPropertiesNull()
            Me(Me.tableExtendedPropertySets.PropertiesColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event arguments that carry the typed row and the DataRowAction from the underlying row
    ''' event.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class ExtendedPropertySetsRowChangeEvent
        Inherits EventArgs

        Private eventRow As ExtendedPropertySetsRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As ExtendedPropertySetsRow, ByVal action As DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row As ExtendedPropertySetsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
