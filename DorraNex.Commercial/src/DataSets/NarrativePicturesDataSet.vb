' Defines a typed DataSet with a single Libraries table keyed by a string Key, with a unique
' string Name and a third Boolean column that has no typed accessor. The dataset caches its table,
' and the table caches its Key and Name columns. Rows read through those caches, so
' deserialization, XML reading and both Clone overrides end by rebinding them with InitVars.
' Lookup by Key depends on the primary-key constraint created in the table's InitClass. Each base
' row event is forwarded as a typed LibrariesRowChangeEvent.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace DataSets
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.ToolboxItem(True), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class NarrativePicturesDataSet
        Inherits System.Data.DataSet

        ''' <summary>
        ''' Cached Libraries table, refreshed by InitVars from the Tables collection.
        ''' </summary>
        Private tableLibraries As LibrariesDataTable

        ''' <summary>
        ''' Builds the default schema, then attaches handlers that react only to later changes.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitClass()

            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged

            AddHandler Tables.CollectionChanged, schemaChangedHandler
            AddHandler Relations.CollectionChanged, schemaChangedHandler
        End Sub

        ''' <summary>
        ''' Uses the serialized XmlSchema string to rebuild the schema when present, otherwise the
        ''' default one. GetSerializationData then fills in the data.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New()
            Dim S As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

            If (Not (S) Is Nothing) Then
                Dim ds As System.Data.DataSet = New System.Data.DataSet()

                ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(S)))

                ' Only a table named Libraries becomes typed; anything else in the schema arrives
                ' untyped through the Merge below.
                If (Not (ds.Tables("Libraries")) Is Nothing) Then
                    Tables.Add(New LibrariesDataTable(ds.Tables("Libraries")))
                End If

                DataSetName = ds.DataSetName
                Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Locale = ds.Locale
                CaseSensitive = ds.CaseSensitive
                EnforceConstraints = ds.EnforceConstraints
                ' Merge supplies the typed table's columns and constraints from ds, and InitVars
                ' must come after so tableLibraries and its column fields match the result.
                Merge(ds, False, System.Data.MissingSchemaAction.Add)
                InitVars()
            Else
                InitClass()
            End If

            GetSerializationData(info, context)

            Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged

            AddHandler Tables.CollectionChanged, schemaChangedHandler
            AddHandler Relations.CollectionChanged, schemaChangedHandler
        End Sub
        ''' <summary>
        ''' Nothing when the loaded schema or document lacks a Libraries table.
        ''' </summary>
        <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
        Public ReadOnly Property Libraries() As LibrariesDataTable
            Get
                Return Me.tableLibraries
            End Get
        End Property

        ''' <summary>
        ''' The clone gets its schema from the base Clone, then InitVars replaces its cached
        ''' references with its own table and columns.
        ''' </summary>
        Public Overloads Overrides Function Clone() As System.Data.DataSet
            Dim cln As NarrativePicturesDataSet = CType(MyBase.Clone, NarrativePicturesDataSet)

            cln.InitVars()

            Return cln
        End Function

        ''' <summary>
        ''' With both returning False, only the Libraries property's content is serialized by the
        ''' component model.
        ''' </summary>
        Protected Overrides Function ShouldSerializeTables() As Boolean
            Return False
        End Function

        Protected Overrides Function ShouldSerializeRelations() As Boolean
            Return False
        End Function

        ''' <summary>
        ''' XML counterpart of the deserialization constructor: Reset, read into a scratch DataSet,
        ''' seed a typed table from its Libraries table, merge, then rebind.
        ''' </summary>
        Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
            Reset()

            Dim ds As System.Data.DataSet = New System.Data.DataSet()

            ds.ReadXml(reader)

            If (Not (ds.Tables("Libraries")) Is Nothing) Then
                Tables.Add(New LibrariesDataTable(ds.Tables("Libraries")))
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
        ''' Writes the schema to memory and parses it back into an XmlSchema object.
        ''' </summary>
        Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
            Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()

            WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))

            ' Needed so XmlSchema.Read starts at the beginning of what was written.
            stream.Position = 0

            Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
        End Function

        ''' <summary>
        ''' A missing Libraries table leaves tableLibraries Nothing and skips the column rebinding.
        ''' </summary>
        Friend Sub InitVars()
            Me.tableLibraries = CType(Tables("Libraries"), LibrariesDataTable)

            If Not (Me.tableLibraries Is Nothing) Then
                Me.tableLibraries.InitVars()
            End If
        End Sub

        ''' <summary>
        ''' en-US and case-insensitive comparison here are inherited by the Libraries table, which
        ''' sets neither itself.
        ''' </summary>
        Private Sub InitClass()
            DataSetName = "NarrativePicturesDataSet"
            Prefix = ""
            Me.Namespace = ""
            Locale = New System.Globalization.CultureInfo("en-US")
            CaseSensitive = False
            EnforceConstraints = True

            Me.tableLibraries = New LibrariesDataTable()
            Tables.Add(Me.tableLibraries)
        End Sub

        ''' <summary>
        ''' Looked up by name by the component model; False keeps Libraries out of designer code.
        ''' </summary>
        Private Function ShouldSerializeLibraries() As Boolean
            Return False
        End Function

        ''' <summary>
        ''' After a removal the cached table may be stale, so InitVars re-reads it.
        ''' </summary>
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
            If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
                InitVars()
            End If
        End Sub

        ''' <summary>
        ''' Signature of the four typed Libraries row events.
        ''' </summary>
        Public Delegate Sub LibrariesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibrariesRowChangeEvent)

        ''' <summary>
        ''' Typed Libraries table; its enumerator walks Rows in order. Only Key and Name are cached,
        ''' so its third column is reached by name alone.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
            Public Class LibrariesDataTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable

            ''' <summary>
            ''' Used by LibrariesRow's Key and Name accessors; they must point at this table's
            ''' columns.
            ''' </summary>
            Private columnKey As System.Data.DataColumn
            Private columnName As System.Data.DataColumn

            ''' <summary>
            ''' Each fires after the matching base event, with the row cast to LibrariesRow.
            ''' </summary>
            Public Event LibrariesRowChanging As LibrariesRowChangeEventHandler
            Public Event LibrariesRowChanged As LibrariesRowChangeEventHandler
            Public Event LibrariesRowDeleted As LibrariesRowChangeEventHandler
            Public Event LibrariesRowDeleting As LibrariesRowChangeEventHandler

            Friend Sub New()
                MyBase.New("Libraries")
                InitClass()
            End Sub

            ''' <summary>
            ''' Brings table settings but no columns from a table read by the dataset.
            ''' CaseSensitive, Locale and Namespace are copied only where the source differs from
            ''' its dataset, so the table otherwise inherits them.
            ''' </summary>
            Friend Sub New(ByVal table As System.Data.DataTable)
                MyBase.New(table.TableName)

                If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                    CaseSensitive = table.CaseSensitive
                End If

                ' For example, a table in de-DE inside an en-US dataset keeps de-DE. Option
                ' Compare Text makes this comparison case-insensitive.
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

            ''' <summary>
            ''' Index into Rows; an out-of-range index fails there.
            ''' </summary>
            Public Default ReadOnly Property Item(ByVal index As Integer) As LibrariesRow
                Get
                    Return CType(Me.Rows(index), LibrariesRow)
                End Get
            End Property

            Public Overloads Sub AddLibrariesRow(ByVal row As LibrariesRow)
                Me.Rows.Add(row)
            End Sub

            ''' <summary>
            ''' Two values fill Key and Name only, and the third column keeps its default False. Add
            ''' fails on a null or duplicate Key or Name, with names compared case-insensitively.
            ''' </summary>
            Public Overloads Function AddLibrariesRow(ByVal Key As String, ByVal Name As String) As LibrariesRow
                Dim rowLibrariesRow As LibrariesRow = CType(NewRow, LibrariesRow)

                With rowLibrariesRow
                    .ItemArray = New Object() {Key, Name}
                End With

                Me.Rows.Add(rowLibrariesRow)

                Return rowLibrariesRow
            End Function

            ''' <summary>
            ''' Uses the primary key on Key and returns Nothing when nothing matches. Matching
            ''' ignores case, so "Main" finds a row keyed "main".
            ''' </summary>
            Public Function FindByKey(ByVal Key As String) As LibrariesRow
                Return CType(Me.Rows.Find(New Object() {Key}), LibrariesRow)
            End Function

            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function

            ''' <summary>
            ''' After the base Clone copies the schema, InitVars binds the copy's own Key and Name
            ''' columns.
            ''' </summary>
            Public Overrides Function Clone() As System.Data.DataTable
                Dim cln As LibrariesDataTable = CType(MyBase.Clone, LibrariesDataTable)

                cln.InitVars()

                Return cln
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New LibrariesDataTable()
            End Function

            ''' <summary>
            ''' Rebinds Key and Name by name only; the Boolean column has no field to rebind.
            ''' </summary>
            Friend Sub InitVars()
                Me.columnKey = Columns("Key")
                Me.columnName = Columns("Name")
            End Sub

            ''' <summary>
            ''' The Boolean column added here is not a read-only column and allows DBNull, unlike
            ''' Key, which is read-only and non-null. The True argument on PrimaryKey makes Key the
            ''' table's primary key, which FindByKey needs.
            ''' </summary>
            Private Sub InitClass()
                Me.columnKey = New System.Data.DataColumn("Key", GetType(System.String), Nothing, System.Data.MappingType.Element)
                Columns.Add(Me.columnKey)
                Me.columnName = New System.Data.DataColumn("Name", GetType(System.String), Nothing, System.Data.MappingType.Element)
                Columns.Add(Me.columnName)
                ' The items' read-only flag, as in LibrariesDataSet (the pictures' view hides it).
                Columns.Add("ReadOnly", GetType(System.Boolean)).DefaultValue = False
                Constraints.Add(New System.Data.UniqueConstraint("PrimaryKey", New System.Data.DataColumn() {Me.columnKey}, True))
                Constraints.Add(New System.Data.UniqueConstraint("UniqueName", New System.Data.DataColumn() {Me.columnName}, False))
                Me.columnKey.AllowDBNull = False
                Me.columnKey.ReadOnly = True
                Me.columnKey.Unique = True
                Me.columnKey.Namespace = ""
                Me.columnName.AllowDBNull = False
                Me.columnName.Unique = True
                Me.columnName.Namespace = ""
            End Sub

            Public Function NewLibrariesRow() As LibrariesRow
                Return CType(NewRow, LibrariesRow)
            End Function

            ''' <summary>
            ''' Makes rows created by this table LibrariesRow objects, so the casts elsewhere
            ''' succeed.
            ''' </summary>
            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New LibrariesRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(LibrariesRow)
            End Function

            ''' <summary>
            ''' The untyped event is raised first, then the typed one.
            ''' </summary>
            Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                RaiseEvent LibrariesRowChanged(Me, New LibrariesRowChangeEvent(CType(e.Row, LibrariesRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                RaiseEvent LibrariesRowChanging(Me, New LibrariesRowChangeEvent(CType(e.Row, LibrariesRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                RaiseEvent LibrariesRowDeleted(Me, New LibrariesRowChangeEvent(CType(e.Row, LibrariesRow), e.Action))
            End Sub

            Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                RaiseEvent LibrariesRowDeleting(Me, New LibrariesRowChangeEvent(CType(e.Row, LibrariesRow), e.Action))
            End Sub

            ''' <summary>
            ''' Rows.Remove drops the row entirely, so it does not remain as a deleted row with
            ''' pending changes.
            ''' </summary>
            Public Sub RemoveLibrariesRow(ByVal row As LibrariesRow)
                Me.Rows.Remove(row)
            End Sub
        End Class
        ''' <summary>
        ''' Typed row exposing Key and Name through the owning table's cached columns.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
               Public Class LibrariesRow
            Inherits System.Data.DataRow

            Private tableLibraries As LibrariesDataTable

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)

                ' The owning table is cast once and kept for every accessor call.
                Me.tableLibraries = CType(Me.Table, LibrariesDataTable)
            End Sub

            Public Property Key() As String
                Get
                    Return (CType(Me(Me.tableLibraries.KeyColumn), System.String))
                End Get

                Set(ByVal Value As String)
                    ' Key is a read-only column, so assigning it fails once the row is in the
                    ' table.
                    Me(Me.tableLibraries.KeyColumn) = Value
                End Set
            End Property

            Public Property Name() As String
                Get
                    Return CType(Me(Me.tableLibraries.NameColumn), System.String)
                End Get

                Set(ByVal Value As String)
                    Me(Me.tableLibraries.NameColumn) = Value
                End Set
            End Property

        End Class
        ''' <summary>
        ''' Carries a row and its DataRowAction to the typed Libraries events; both values are fixed
        ''' when it is created.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThrough()> _
        Public Class LibrariesRowChangeEvent
            Inherits System.EventArgs

            Private eventRow As LibrariesRow
            Private eventAction As System.Data.DataRowAction

            Public Sub New(ByVal row As LibrariesRow, ByVal action As System.Data.DataRowAction)
                MyBase.New()
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            Public ReadOnly Property Row() As LibrariesRow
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
