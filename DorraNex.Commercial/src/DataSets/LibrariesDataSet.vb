' Defines a typed ADO.NET DataSet holding one table, Items, whose rows carry a string Key, a
' string Name and a Boolean ReadOnly flag, with typed row and event-argument classes nested
' inside. The dataset caches its table in a field, and the table caches its three columns in
' fields. Typed rows read and write through those cached columns, so each path that rebuilds the
' schema (deserialization, XML reading, cloning) ends with InitVars, which rebinds them by name.
' Key is the primary key and Name is unique, so lookup and insertion both depend on the
' constraints built in the table's InitClass. Base row events are re-raised as typed events that
' carry an ItemsRow.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace DataSets
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.ToolboxItem(True), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class LibrariesDataSet
        Inherits System.Data.DataSet

        ''' <summary>
        ''' Cached Items table; InitVars resets it from Tables, so it becomes Nothing once Items is
        ''' removed.
        ''' </summary>
        Private tableItems As ItemsDataTable

        ''' <summary>
        ''' The schema is built before the handlers are attached, so SchemaChanged only sees changes
        ''' made after construction.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitClass()

            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged

            AddHandler Tables.CollectionChanged, schemaChangedHandler
            AddHandler Relations.CollectionChanged, schemaChangedHandler
        End Sub

        ''' <summary>
        ''' Deserialization path: a serialized XmlSchema string rebuilds the table and the dataset
        ''' settings, and when there is none the default schema from InitClass is used. In both
        ''' cases GetSerializationData then loads the serialized contents into that schema.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New()
            Dim S As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

            If (Not (S) Is Nothing) Then
                Dim ds As System.Data.DataSet = New System.Data.DataSet()

                ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(S)))

                ' Only a table named Items becomes typed; its copy constructor brings table-level
                ' settings but no columns.
                If (Not (ds.Tables("Items")) Is Nothing) Then
                    Tables.Add(New ItemsDataTable(ds.Tables("Items")))
                End If

                DataSetName = ds.DataSetName
                Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Locale = ds.Locale
                CaseSensitive = ds.CaseSensitive
                EnforceConstraints = ds.EnforceConstraints
                ' Merge with MissingSchemaAction.Add copies the columns, constraints and any other
                ' tables from ds into this instance, and tables other than Items stay untyped.
                ' InitVars must follow so the cached table and column fields point at what the
                ' merge produced.
                Merge(ds, False, System.Data.MissingSchemaAction.Add)
                InitVars()
            Else
                InitClass()
            End If

            GetSerializationData(info, context)

            ' Attached last, matching the parameterless constructor.
            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged

            AddHandler Tables.CollectionChanged, schemaChangedHandler
            AddHandler Relations.CollectionChanged, schemaChangedHandler
        End Sub

        ''' <summary>
        ''' Returns the cached field, which is Nothing when a loaded schema or XML document had no
        ''' Items table.
        ''' </summary>
        <System.ComponentModel.Browsable(False), _
            System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
        Public ReadOnly Property Items() As ItemsDataTable
            Get
                Return Me.tableItems
            End Get
        End Property

        ''' <summary>
        ''' Base Clone copies the schema into a new LibrariesDataSet. InitVars then points the
        ''' clone's cached fields at its own Items table and columns.
        ''' </summary>
        Public Overloads Overrides Function Clone() As System.Data.DataSet
            Dim cln As LibrariesDataSet = CType(MyBase.Clone, LibrariesDataSet)

            cln.InitVars()

            Return cln
        End Function

        ''' <summary>
        ''' Returning False for tables and relations keeps component-model serialization from
        ''' writing them separately, and the Items property carries the content instead.
        ''' </summary>
        Protected Overrides Function ShouldSerializeTables() As Boolean
            Return False
        End Function

        Protected Overrides Function ShouldSerializeRelations() As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Reset empties this dataset, then the XML is read into a scratch DataSet (inline schema
        ''' or inferred). Its Items table, if any, seeds a typed table before Merge brings columns
        ''' and rows across. A document without Items leaves tableItems Nothing.
        ''' </summary>
        Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
            Reset()

            Dim ds As System.Data.DataSet = New System.Data.DataSet()

            ds.ReadXml(reader)

            If (Not (ds.Tables("Items")) Is Nothing) Then
                Tables.Add(New ItemsDataTable(ds.Tables("Items")))
            End If

            DataSetName = ds.DataSetName
            Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Locale = ds.Locale
            CaseSensitive = ds.CaseSensitive
            EnforceConstraints = ds.EnforceConstraints
            Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        End Sub

        ''' <summary>
        ''' Round-trips the current schema through an in-memory stream to hand it back as an
        ''' XmlSchema object. A Nothing encoding makes XmlTextWriter write UTF-8.
        ''' </summary>
        Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
            Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()

            WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))

            ' Rewind first; otherwise the reader starts at the end of the stream and finds no
            ' schema.
            stream.Position = 0

            Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
        End Function

        ''' <summary>
        ''' Rebinds by table name. If Items is absent, the cast of Nothing yields Nothing and the
        ''' table-level InitVars is skipped.
        ''' </summary>
        Friend Sub InitVars()
            Me.tableItems = CType(Tables("Items"), ItemsDataTable)

            If Not (Me.tableItems Is Nothing) Then
                Me.tableItems.InitVars()
            End If
        End Sub

        ''' <summary>
        ''' Default schema: culture en-US and case-insensitive comparison, which the Items table
        ''' inherits because it sets neither on its own. With EnforceConstraints True, the key and
        ''' name constraints are checked on each change.
        ''' </summary>
        Private Sub InitClass()
            DataSetName = "LibrariesDataSet"
            Prefix = ""
            Me.Namespace = ""
            Locale = New System.Globalization.CultureInfo("en-US")
            CaseSensitive = False
            EnforceConstraints = True

            Me.tableItems = New ItemsDataTable()
            Tables.Add(Me.tableItems)
        End Sub

        ''' <summary>
        ''' Found by name (ShouldSerialize plus the property name) through the component model;
        ''' False keeps Items out of designer-generated code.
        ''' </summary>
        Private Function ShouldSerializeItems() As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Only removals matter, because a removed Items table must not stay referenced by the
        ''' cached fields.
        ''' </summary>
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
            If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
                InitVars()
            End If
        End Sub

        ''' <summary>
        ''' Signature shared by the four typed row events of ItemsDataTable.
        ''' </summary>
        Public Delegate Sub ItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As ItemsRowChangeEvent)

        ''' <summary>
        ''' Typed Items table; enumerating it yields its Rows in order. InitClass sets the column
        ''' fields for a fresh table, and InitVars sets them whenever the columns come from
        ''' elsewhere.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
            Public Class ItemsDataTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable

            ''' <summary>
            ''' Cached columns used by every ItemsRow accessor; each must belong to this table or
            ''' those accessors fail.
            ''' </summary>
            Private columnKey As System.Data.DataColumn
            Private columnName As System.Data.DataColumn
            Private column_ReadOnly As System.Data.DataColumn

            ''' <summary>
            ''' Each is raised right after the matching base DataTable event, with the row cast to
            ''' ItemsRow.
            ''' </summary>
            Public Event ItemsRowChanging As ItemsRowChangeEventHandler
            Public Event ItemsRowChanged As ItemsRowChangeEventHandler
            Public Event ItemsRowDeleted As ItemsRowChangeEventHandler
            Public Event ItemsRowDeleting As ItemsRowChangeEventHandler

            Friend Sub New()
                MyBase.New("Items")
                InitClass()
            End Sub

            ''' <summary>
            ''' Copies table-level settings from a table read from a schema or XML, without columns.
            ''' CaseSensitive, Locale and Namespace are copied only when the source overrides its
            ''' own dataset's value, so otherwise this table keeps inheriting from the dataset it
            ''' joins. table.DataSet is read, so the source must belong to a DataSet.
            ''' </summary>
            Friend Sub New(ByVal table As System.Data.DataTable)
                MyBase.New(table.TableName)

                If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                    CaseSensitive = table.CaseSensitive
                End If

                ' Cultures are compared by name: for example, fr-FR against en-US differs and is
                ' copied. Under Option Compare Text, these string comparisons ignore case.
                If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                    Locale = table.Locale
                End If

                If (table.Namespace <> table.DataSet.Namespace) Then
                    Me.Namespace = table.Namespace
                End If

                Prefix = table.Prefix
                MinimumCapacity = table.MinimumCapacity
                DisplayExpression = table.DisplayExpression
            End Sub

            <System.ComponentModel.Browsable(False)> _
            Public ReadOnly Property Count() As Integer
                Get
                    Return Me.Rows.Count
                End Get
            End Property

            Friend ReadOnly Property KeyColumn() As System.Data.DataColumn
                Get
                    Return Me.columnKey
                End Get
            End Property

            Friend ReadOnly Property NameColumn() As System.Data.DataColumn
                Get
                    Return Me.columnName
                End Get
            End Property

            Friend ReadOnly Property _ReadOnlyColumn() As System.Data.DataColumn
                Get
                    Return Me.column_ReadOnly
                End Get
            End Property

            Public Default ReadOnly Property Item(ByVal index As Integer) As ItemsRow
                Get
                    Return CType(Me.Rows(index), ItemsRow)
                End Get
            End Property

            Public Overloads Sub AddItemsRow(ByVal row As ItemsRow)
                Me.Rows.Add(row)
            End Sub

            ''' <summary>
            ''' Values go in column order Key, Name, ReadOnly, so the array must match InitClass.
            ''' Add fails on a null or duplicate Key or Name; with the table case-insensitive, the
            ''' name "abc" clashes with "ABC".
            ''' </summary>
            Public Overloads Function AddItemsRow(ByVal Key As String, ByVal Name As String, ByVal _ReadOnly As Boolean) As ItemsRow
                Dim rowItemsRow As ItemsRow = CType(NewRow, ItemsRow)

                With rowItemsRow
                    .ItemArray = New Object() {Key, Name, _ReadOnly}
                End With

                Me.Rows.Add(rowItemsRow)

                Return rowItemsRow
            End Function

            ''' <summary>
            ''' Searches the primary key set by the PrimaryKey constraint and returns Nothing when
            ''' no row matches. Because the table is case-insensitive, FindByKey("LIB1") finds a row
            ''' keyed "lib1".
            ''' </summary>
            Public Function FindByKey(ByVal Key As String) As ItemsRow
                Return CType(Me.Rows.Find(New Object() {Key}), ItemsRow)
            End Function

            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function

            ''' <summary>
            ''' Base Clone builds the copy through CreateInstance and copies the schema. InitVars
            ''' then aims the copy's column fields at its own columns.
            ''' </summary>
            Public Overrides Function Clone() As System.Data.DataTable
                Dim cln As ItemsDataTable = CType(MyBase.Clone, ItemsDataTable)

                cln.InitVars()

                Return cln
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New ItemsDataTable()
            End Function

            ''' <summary>
            ''' Looks columns up by name; a column that is missing leaves its field Nothing.
            ''' </summary>
            Friend Sub InitVars()
                Me.columnKey = Columns("Key")
                Me.columnName = Columns("Name")
                Me.column_ReadOnly = Columns("ReadOnly")
            End Sub

            ''' <summary>
            ''' The third argument True makes PrimaryKey the table's primary key, which FindByKey
            ''' needs; UniqueName only rejects duplicate names. Key and ReadOnly are read-only
            ''' columns, so their values can be set on a detached row but not changed once it is in
            ''' the table. ReadOnly defaults to False.
            ''' </summary>
            Private Sub InitClass()
                Me.columnKey = New System.Data.DataColumn("Key", GetType(System.String), Nothing, System.Data.MappingType.Element)
                Columns.Add(Me.columnKey)
                Me.columnName = New System.Data.DataColumn("Name", GetType(System.String), Nothing, System.Data.MappingType.Element)
                Columns.Add(Me.columnName)
                Me.column_ReadOnly = New System.Data.DataColumn("ReadOnly", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
                Columns.Add(Me.column_ReadOnly)
                Constraints.Add(New System.Data.UniqueConstraint("PrimaryKey", New System.Data.DataColumn() {Me.columnKey}, True))
                Constraints.Add(New System.Data.UniqueConstraint("UniqueName", New System.Data.DataColumn() {Me.columnName}, False))
                Me.columnKey.AllowDBNull = False
                Me.columnKey.ReadOnly = True
                Me.columnKey.Unique = True
                Me.columnKey.Namespace = ""
                Me.columnName.AllowDBNull = False
                Me.columnName.Unique = True
                Me.columnName.Namespace = ""
                Me.column_ReadOnly.AllowDBNull = False
                Me.column_ReadOnly.ReadOnly = True
                Me.column_ReadOnly.Namespace = ""
                Me.column_ReadOnly.DefaultValue = False
            End Sub

            Public Function NewItemsRow() As ItemsRow
                Return CType(NewRow, ItemsRow)
            End Function

            ''' <summary>
            ''' Rows this table creates are ItemsRow objects, which the casts in Item, NewItemsRow
            ''' and the event overrides rely on.
            ''' </summary>
            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New ItemsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(ItemsRow)
            End Function

            ''' <summary>
            ''' The base handler runs first, so the untyped RowChanged event fires before the typed
            ''' one.
            ''' </summary>
            Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                RaiseEvent ItemsRowChanged(Me, New ItemsRowChangeEvent(CType(e.Row, ItemsRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                RaiseEvent ItemsRowChanging(Me, New ItemsRowChangeEvent(CType(e.Row, ItemsRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                RaiseEvent ItemsRowDeleted(Me, New ItemsRowChangeEvent(CType(e.Row, ItemsRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                RaiseEvent ItemsRowDeleting(Me, New ItemsRowChangeEvent(CType(e.Row, ItemsRow), e.Action))
            End Sub

            ''' <summary>
            ''' Rows.Remove drops the row outright instead of marking it deleted, so the removal
            ''' does not show up as a pending change.
            ''' </summary>
            Public Sub RemoveItemsRow(ByVal row As ItemsRow)
                Me.Rows.Remove(row)
            End Sub
        End Class
        <System.Diagnostics.DebuggerStepThrough()> _
               Public Class ItemsRow
            Inherits System.Data.DataRow

            Private tableItems As ItemsDataTable

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)

                ' Cached once at construction; NewRowFromBuilder of an ItemsDataTable is what
                ' builds these rows, so the cast holds.
                Me.tableItems = CType(Me.Table, ItemsDataTable)
            End Sub

            Public Property Key() As String
                Get
                    Return (CType(Me(Me.tableItems.KeyColumn), System.String))
                End Get

                Set(ByVal Value As String)
                    ' Because Key is a read-only column, this setter works only while the row is
                    ' detached.
                    Me(Me.tableItems.KeyColumn) = Value
                End Set
            End Property

            Public Property Name() As String
                Get
                    Return CType(Me(Me.tableItems.NameColumn), System.String)
                End Get

                Set(ByVal Value As String)
                    Me(Me.tableItems.NameColumn) = Value
                End Set
            End Property

            Public Property _ReadOnly() As Boolean
                Get
                    Return CType(Me(Me.tableItems._ReadOnlyColumn), System.Boolean)
                End Get

                Set(ByVal Value As Boolean)
                    ' Subject to the same detached-only rule as Key.
                    Me(Me.tableItems._ReadOnlyColumn) = Value
                End Set
            End Property

        End Class
        ''' <summary>
        ''' Pairs a row with its DataRowAction for the typed events; both values are fixed at
        ''' construction.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Public Class ItemsRowChangeEvent
            Inherits System.EventArgs

            Private eventRow As ItemsRow
            Private eventAction As System.Data.DataRowAction

            Public Sub New(ByVal row As ItemsRow, ByVal action As System.Data.DataRowAction)
                MyBase.New()
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            Public ReadOnly Property Row() As ItemsRow
                Get
                    Return Me.eventRow
                End Get
            End Property

            Public ReadOnly Property Action() As System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
    End Class
End Namespace
