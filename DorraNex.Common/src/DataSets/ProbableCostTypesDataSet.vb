' A typed ADO.NET DataSet holding one table of cost-type names, where each row has a single
' required string column that is the table's primary key. The outer set builds a default schema in
' InitClass. When it is rebuilt from serialized data or from XML, it first reads the stored schema
' into a scratch DataSet, adds an empty typed table copied from it, and merges the rest. InitVars
' then rebinds the cached table and column fields. The table class supplies typed rows, lookup by
' key and typed row events layered on the base DataTable notifications.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace DataSets
<System.Serializable(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class ProbableCostTypesDataSet
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached typed reference to the "ProbableCostTypes" table, set by InitClass or InitVars; it
    ''' becomes Nothing if InitVars runs after that table is gone.
    ''' </summary>
    Private tableProbableCostTypes As ProbableCostTypesDataTable

    Public Sub New()
        MyBase.New()
        InitClass()
        ' Watching Tables and Relations lets SchemaChanged rebind the cached field when a table is
        ' removed, so it does not keep pointing at a detached table.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler

    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' The schema travels as an XML string under "XmlSchema"; without it the default schema
        ' from InitClass is built instead.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (strSchema IsNot Nothing) Then
            Dim ds As New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Only a table named "ProbableCostTypes" becomes the typed table; other tables in the
            ' schema arrive untyped through the Merge below.
            If (ds.Tables("ProbableCostTypes") IsNot Nothing) Then
                Me.Tables.Add(New ProbableCostTypesDataTable(ds.Tables("ProbableCostTypes")))
            End If

            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The typed table was created with no columns, so Merge with MissingSchemaAction.Add
            ' is what gives it its columns, and it adds any other schema objects.
            Me.Merge(ds, False, MissingSchemaAction.Add)
            ' InitVars must come after Merge so the cached column field finds the "Type" column
            ' Merge just created.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Row data is loaded separately from the schema, after the tables exist.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler

    End Sub

    ''' <summary>
    ''' Returns the cached field rather than searching Tables, so it reflects the last InitClass or
    ''' InitVars call.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ProbableCostTypes() As ProbableCostTypesDataTable
        Get
            Return Me.tableProbableCostTypes
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        ' The base clone copies the schema only; InitVars rebinds the clone's cached fields to the
        ' tables it actually holds.
        Dim cln As ProbableCostTypesDataSet = CType(MyBase.Clone(), ProbableCostTypesDataSet)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' False keeps designer serialization from writing out Tables and Relations, since the schema
    ''' is rebuilt in code.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reset drops existing tables and data first, so reading replaces the contents instead of
    ''' adding to them; the rest follows the same typed-table-then-Merge sequence as the
    ''' serialization constructor.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        Me.Reset()
        Dim ds As New DataSet()
        ds.ReadXml(reader)
        If (ds.Tables("ProbableCostTypes") IsNot Nothing) Then
            Me.Tables.Add(New ProbableCostTypesDataTable(ds.Tables("ProbableCostTypes")))
        End If

        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, False, MissingSchemaAction.Add)
        Me.InitVars()

    End Sub

    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As New System.IO.MemoryStream()
        ' The schema is written to memory and the stream rewound to 0, so the reader parses it
        ' from the start into an XmlSchema object.
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)

    End Function

    Friend Sub InitVars()
        ' Looks the table up by name; if it is absent the field becomes Nothing and the table's
        ' own column cache is skipped.
        Me.tableProbableCostTypes = CType(Me.Tables("ProbableCostTypes"), ProbableCostTypesDataTable)
        If (Me.tableProbableCostTypes IsNot Nothing) Then
            Me.tableProbableCostTypes.InitVars()
        End If

    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ProbableCostTypesDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ProbableCostTypes.xsd"
        ' A fixed en-US locale keeps sorting and text comparison the same whatever the machine
        ' culture.
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        Me.tableProbableCostTypes = New ProbableCostTypesDataTable()
        Me.Tables.Add(Me.tableProbableCostTypes)

    End Sub

    ''' <summary>
    ''' False keeps the designer from persisting this table property.
    ''' </summary>
    Private Function ShouldSerializeProbableCostTypes() As Boolean
        Return False
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals trigger a rebind; added tables are bound where they are created, in
        ' InitClass, the constructors and ReadXmlSerializable.
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If

    End Sub

    Public Delegate Sub ProbableCostTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As ProbableCostTypesRowChangeEvent)

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProbableCostTypesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached "Type" column used by the typed row accessors; InitClass creates it and InitVars
        ''' re-reads it by name.
        ''' </summary>
        Private columnType As System.Data.DataColumn

        Friend Sub New()
            MyBase.New("ProbableCostTypes")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings but no columns from a schema-only source; Merge supplies the
        ''' columns later. Case sensitivity, locale and namespace are copied only when they differ
        ''' from the source dataset's, otherwise they are inherited from the owning dataset.
        ''' table.DataSet is dereferenced, so the source must belong to a dataset.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name rather than by object identity.
            If (table.Locale.ToString() <> table.DataSet.Locale.ToString()) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property TypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        ''' <summary>
        ''' An out-of-range index throws from Rows before the cast.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProbableCostTypesRow
            Get
                Return CType(Me.Rows(index), ProbableCostTypesRow)
            End Get
        End Property

        Public Event ProbableCostTypesRowDeleting As ProbableCostTypesRowChangeEventHandler

        Public Event ProbableCostTypesRowChanged As ProbableCostTypesRowChangeEventHandler

        Public Event ProbableCostTypesRowDeleted As ProbableCostTypesRowChangeEventHandler

        Public Event ProbableCostTypesRowChanging As ProbableCostTypesRowChangeEventHandler

        Public Overloads Sub AddProbableCostTypesRow(ByVal row As ProbableCostTypesRow)
            Me.Rows.Add(row)
        End Sub
        Public Overloads Function AddProbableCostTypesRow(ByVal Type As String) As ProbableCostTypesRow
            ' NewRow yields a typed row via NewRowFromBuilder; a Nothing or duplicate Type is
            ' rejected at Rows.Add by the not-null and primary-key rules.
            Dim rowProbableCostTypesRow As ProbableCostTypesRow = CType(Me.NewRow(), ProbableCostTypesRow)
            With rowProbableCostTypesRow
                .ItemArray = New Object() {Type}
            End With
            Me.Rows.Add(rowProbableCostTypesRow)
            Return rowProbableCostTypesRow
        End Function

        Public Function FindByType(ByVal Type As String) As ProbableCostTypesRow
            ' Searches the primary key set in InitClass and returns Nothing when no row matches;
            ' matching follows CaseSensitive, False by default, so "Labor" and "labor" find the
            ' same row.
            Return CType(Me.Rows.Find(New Object() {Type}), ProbableCostTypesRow)
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As ProbableCostTypesDataTable = CType(MyBase.Clone(), ProbableCostTypesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Lets base Clone and Copy create typed tables instead of plain DataTables.
            Return New ProbableCostTypesDataTable()
        End Function

        Friend Sub InitVars()
            ' Rebinds the field by name after Merge or Clone has replaced the columns; it is
            ' Nothing if no "Type" column exists.
            Me.columnType = MyBase.Columns("Type")
        End Sub

        Private Sub InitClass()
            Me.columnType = New System.Data.DataColumn("Type", GetType(System.String), Nothing, System.Data.MappingType.Attribute)
            MyBase.Columns.Add(Me.columnType)
            ' The True argument makes this unique constraint the primary key, which Rows.Find in
            ' FindByType requires.
            Me.Constraints.Add(New System.Data.UniqueConstraint("PK_ProbableCostTypes", New System.Data.DataColumn() {Me.columnType}, True))
            Me.columnType.AllowDBNull = False
            Me.columnType.Unique = True
            Me.columnType.Namespace = "http://tempuri.org/ProbableCostTypes.xsd"
        End Sub

        Public Function NewProbableCostTypesRow() As ProbableCostTypesRow
            Return CType(Me.NewRow(), ProbableCostTypesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Makes every row this table creates a ProbableCostTypesRow, so the casts elsewhere
            ' succeed.
            Return New ProbableCostTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProbableCostTypesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so the untyped RowChanged fires before the typed one.
            ' Checking the backing field skips building event args when nothing is subscribed.
            MyBase.OnRowChanged(e)
            If (Not (Me.ProbableCostTypesRowChangedEvent) Is Nothing) Then
                RaiseEvent ProbableCostTypesRowChanged(Me, New ProbableCostTypesRowChangeEvent(CType(e.Row, ProbableCostTypesRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged, raised before a change is committed.
            MyBase.OnRowChanging(e)
            If (Not (Me.ProbableCostTypesRowChangingEvent) Is Nothing) Then
                RaiseEvent ProbableCostTypesRowChanging(Me, New ProbableCostTypesRowChangeEvent(CType(e.Row, ProbableCostTypesRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged, raised after a row is deleted.
            MyBase.OnRowDeleted(e)
            If (Not (Me.ProbableCostTypesRowDeletedEvent) Is Nothing) Then
                RaiseEvent ProbableCostTypesRowDeleted(Me, New ProbableCostTypesRowChangeEvent(CType(e.Row, ProbableCostTypesRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged, raised before a row is deleted.
            MyBase.OnRowDeleting(e)
            If (Not (Me.ProbableCostTypesRowDeletingEvent) Is Nothing) Then
                RaiseEvent ProbableCostTypesRowDeleting(Me, New ProbableCostTypesRowChangeEvent(CType(e.Row, ProbableCostTypesRow), e.Action))
            End If
        End Sub

        Public Sub RemoveProbableCostTypesRow(ByVal row As ProbableCostTypesRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProbableCostTypesRow
        Inherits System.Data.DataRow

        Private tableProbableCostTypes As ProbableCostTypesDataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is captured once at construction and used for its cached
            ' TypeColumn.
            Me.tableProbableCostTypes = CType(Me.Table, ProbableCostTypesDataTable)
        End Sub

        Public Property Type() As String
            Get
                ' A new row not yet given a Type holds DBNull, and this cast then fails.
                Return CType(Me(Me.tableProbableCostTypes.TypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableProbableCostTypes.TypeColumn) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Typed event data pairing the affected row with the DataRowAction from the base notification.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProbableCostTypesRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As ProbableCostTypesRow
        Private eventAction As System.Data.DataRowAction

        Public Sub New(ByVal row As ProbableCostTypesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProbableCostTypesRow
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
