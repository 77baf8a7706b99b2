' Holds a menu tree in a DataSet with one Items table whose rows point at each other through
' Parent_ID, and moves that tree to and from XML through two shared delegates that the host
' supplies once through InitializeDynamicMenus. Construction builds the Items table and its self
' relation. The Initialized handler then maps every column as an attribute and, at run time, loads
' rows by passing the get delegate's XML to MenuDataXML. PersistMenuData goes the other way,
' accepting pending changes, writing XML and handing it to the save delegate, and both paths raise
' DataChanged. Every persistence member calls CheckPersistenceDelegates first, so
' InitializeDynamicMenus must run before any instance is constructed at run time.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System


''' <summary>
''' Typed DataSet around the Items table; the schema provider attribute routes XML schema requests
''' to GetTypedDataSetSchema.
''' </summary>
<Serializable(), _
 System.Xml.Serialization.XmlRoot("DynamicMenuData"), _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 System.ComponentModel.ToolboxItem(true), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class DynamicMenuData
    Inherits System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed reference to the Items table; InitVars refreshes it whenever the table may have
    ''' been replaced.
    ''' </summary>
    Private tableItems As ItemsDataTable
    
    ''' <summary>
    ''' Cached self relation from ID to Parent_ID, looked up again by name in InitVars.
    ''' </summary>
    Private relationDynamicMenuItems_DynamicMenuItems As System.Data.DataRelation
    
    ''' <summary>
    ''' IncludeSchema by default, so serialized forms carry the schema; Clone copies this field
    ''' because the base clone does not know it.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New
        ' BeginInit/EndInit bracket the schema build; EndInit raises Initialized, which runs
        ' DynamicMenuData_Initialized and, at run time, loads data through the persistence
        ' delegates.
        Me.BeginInit
        Me.InitClass
        ' One handler watches both tables and relations so that a removal re-binds the cached
        ' fields through InitVars.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' Passing false stops the base constructor from building the schema, because this
        ' constructor rebuilds it itself in one of the branches below.
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' Binary form: the base already restored tables and relations, so InitVars(false) only
            ' re-binds the cached fields and skips the table's column lookup.
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema text was stored under the "XmlSchema" key and drives both branches below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With the schema included, it is read into a plain DataSet so the Items table can be
        ' recreated as the typed ItemsDataTable before any columns exist.
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Items")) Is Nothing) Then
                ' This constructor copies only table-level settings; the columns arrive through
                ' the Merge below, which adds whatever schema is missing.
                MyBase.Tables.Add(New ItemsDataTable(ds.Tables("Items")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add brings the columns, constraints and relation from the plain
            ' DataSet into this one.
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            ' Must follow the Merge: before it the typed table has no columns for InitVars to
            ' bind.
            Me.InitVars
        Else
            ' Schema excluded: the schema is read straight into this instance.
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data only after the schema exists in either branch.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)> _
    Public ReadOnly Property Items() As ItemsDataTable
        Get
            Return Me.tableItems
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As System.Data.DataSet
        ' The base clone produces a new DynamicMenuData with a copied schema, but its cached
        ' fields still point nowhere until InitVars binds them to the cloned table and relation.
        Dim cln As DynamicMenuData = CType(MyBase.Clone,DynamicMenuData)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties tables and relations so the typed Items table can be added again from
            ' the read data; the removal also fires SchemaChanged.
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ' When the schema is included, the whole document, schema and rows, is read into the
            ' plain DataSet and then merged in.
            ds.ReadXml(reader)
            If (Not (ds.Tables("Items")) Is Nothing) Then
                MyBase.Tables.Add(New ItemsDataTable(ds.Tables("Items")))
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
            ' Without a schema the reader feeds this instance directly, and InitVars then re-binds
            ' the fields.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream; without this the reader would start at the end and find no schema.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        ' Full re-bind, including the Items table's column fields.
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableItems = CType(MyBase.Tables("Items"),ItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableItems) Is Nothing) Then
                Me.tableItems.InitVars
            End If
        End If
        Me.relationDynamicMenuItems_DynamicMenuItems = Me.Relations("DynamicMenuItems_DynamicMenuItems")
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DynamicMenuData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/_DynamicMenuAccess.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableItems = New ItemsDataTable()
        MyBase.Tables.Add(Me.tableItems)
        ' The final false means no foreign key constraint is created, so a Parent_ID is not
        ' checked against existing IDs and deleting a parent does not cascade.
        Me.relationDynamicMenuItems_DynamicMenuItems = New System.Data.DataRelation("DynamicMenuItems_DynamicMenuItems", New System.Data.DataColumn() {Me.tableItems.IDColumn}, New System.Data.DataColumn() {Me.tableItems.Parent_IDColumn}, false)
        Me.Relations.Add(Me.relationDynamicMenuItems_DynamicMenuItems)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeItems() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DynamicMenuData = New DynamicMenuData()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    ''' <summary>
    ''' Raised after ResetMenuData reloads rows and after PersistMenuData saves them.
    ''' </summary>
    Public Event DataChanged As System.EventHandler
    
    Protected Overloads Sub OnDataChanged()
        Me.OnDataChanged(System.EventArgs.Empty)
    End Sub
    
    Protected Overloads Sub OnDataChanged(ByVal e As System.EventArgs)
        RaiseEvent DataChanged(Me, e)
    End Sub
    
    ''' <summary>
    ''' String form of the menu data, used by both ResetMenuData and PersistMenuData.
    ''' </summary>
    Public Property MenuDataXML() As String
        Get
            CheckPersistenceDelegates()
            ' AcceptChanges marks every row unchanged before GetXml, so the returned XML is the
            ' current rows with no pending-change state.
            AcceptChanges()
            Return Me.GetXml()
        End Get
        Set
            CheckPersistenceDelegates()
            ' Clears all rows first; a null or empty value therefore leaves the table empty.
            Clear()
            If (Not String.IsNullOrEmpty(value)) Then
                Try
                    Using reader As New System.IO.StringReader(value)
                        ' Auto mode lets the XML decide how it is read, whether or not it carries
                        ' a schema.
                        Me.ReadXml(reader, System.Data.XmlReadMode.Auto)
                    End Using
                Catch
                    ' A Static local in an instance property keeps its value per instance, so each
                    ' instance shows the warning at most once and otherwise swallows the read
                    ' error.
                    Static displayedError As Boolean = False
                    If Not displayedError Then
                        MsgBox("There was an error reading your DynamicMenu data.  No menus were loaded.", MsgBoxStyle.Exclamation, "Bad Data")
                    End If
                    displayedError = True
                End Try
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Signature of the host function that returns stored menu XML.
    ''' </summary>
    Public Delegate Function GetDynamicMenuDataDelegate() As String
    
    ''' <summary>
    ''' Signature of the host routine that stores menu XML.
    ''' </summary>
    Public Delegate Sub SaveDynamicMenuDataDelegate(XML As String)
    
    Public Delegate Sub ItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As ItemsRowChangeEvent)
    
    ''' <summary>
    ''' Shared delegates: one get/save pair serves every instance.
    ''' </summary>
    Private Shared fp_GetDynamicMenuData As GetDynamicMenuDataDelegate
    
    Private Shared fp_SaveDynamicMenuData As SaveDynamicMenuDataDelegate
    
    ''' <summary>
    ''' Set once by InitializeDynamicMenus and never cleared, so the delegates cannot be replaced
    ''' afterwards.
    ''' </summary>
    Private Shared PersistenceDelegatesSet As Boolean
    
    ''' <summary>
    ''' Both delegates are required, and a second call throws even when it passes the same
    ''' delegates.
    ''' </summary>
    Public Shared Sub InitializeDynamicMenus(fp_GetDynamicMenuData As GetDynamicMenuDataDelegate, fp_SaveDynamicMenuData As SaveDynamicMenuDataDelegate)
        
        If fp_GetDynamicMenuData Is Nothing OrElse fp_SaveDynamicMenuData Is Nothing Then
            Throw New Exception("You must specify both fp_GetMenuData and fp_SaveMenuData members.")
        ElseIf PersistenceDelegatesSet Then
            Throw New Exception("fp_GetMenuData and fp_SaveMenuData members already set.")
        End If
        
        PersistenceDelegatesSet = True
        DynamicMenuData.fp_GetDynamicMenuData = fp_GetDynamicMenuData
        DynamicMenuData.fp_SaveDynamicMenuData = fp_SaveDynamicMenuData
    End Sub
    
    ''' <summary>
    ''' Guard called by every persistence member; it throws until InitializeDynamicMenus has
    ''' succeeded.
    ''' </summary>
    Public Shared Sub CheckPersistenceDelegates()
        If Not PersistenceDelegatesSet Then
            Throw New Exception("You must call InitializeDynamicMenus() before you can use the DynamicMenu component.")
        End If
    End Sub
    
    ''' <summary>
    ''' Replaces all rows with the XML returned by the get delegate, then raises DataChanged.
    ''' </summary>
    Public Sub ResetMenuData()
        CheckPersistenceDelegates()
        MenuDataXML = fp_GetDynamicMenuData()
        OnDataChanged()
    End Sub
    
    ''' <summary>
    ''' Reading MenuDataXML accepts pending changes before the XML goes to the save delegate.
    ''' </summary>
    Public Sub PersistMenuData()
        CheckPersistenceDelegates()
        fp_SaveDynamicMenuData(MenuDataXML)
        OnDataChanged()
    End Sub
    
    Private Sub DynamicMenuData_Initialized(sender As Object, e As System.EventArgs) Handles Me.Initialized
        ' This ensures our coded changes to column type will not be overwritten.
        For Each col As System.Data.DataColumn In Items.Columns
            ' With attribute mapping, GetXml writes each column as an attribute of its row
            ' element, overriding the Element mapping set in ItemsDataTable.InitClass.
            col.ColumnMapping = System.Data.MappingType.Attribute
        Next
        ' Loads stored data only when Utils.Development.IsRunTime is true.
        If Utils.Development.IsRunTime Then ResetMenuData()
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ItemsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields are set by InitClass for a new table and re-bound by name in InitVars
        ''' after cloning or deserialization.
        ''' </summary>
        Private columnID As System.Data.DataColumn
        
        Private columnParent_ID As System.Data.DataColumn
        
        Private columnGroup As System.Data.DataColumn
        
        Private columnValue As System.Data.DataColumn
        
        Private columnSort As System.Data.DataColumn
        
        Private columnLockCase As System.Data.DataColumn
        
        Private columnMergeKey As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            ' Builds the columns and constraints inside BeginInit/EndInit.
            MyBase.New
            Me.TableName = "Items"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' Option Compare Text makes this string comparison case-insensitive.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            ' The base restores the columns, so InitVars only binds the fields to them.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Parent_IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnParent_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GroupColumn() As System.Data.DataColumn
            Get
                Return Me.columnGroup
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ValueColumn() As System.Data.DataColumn
            Get
                Return Me.columnValue
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SortColumn() As System.Data.DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LockCaseColumn() As System.Data.DataColumn
            Get
                Return Me.columnLockCase
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MergeKeyColumn() As System.Data.DataColumn
            Get
                Return Me.columnMergeKey
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Same as Rows.Count, including rows marked Deleted but not yet accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ItemsRow
            Get
                ' Indexes by row position; the cast works because rows are created as ItemsRow
                ' through NewRowFromBuilder.
                Return CType(Me.Rows(index),ItemsRow)
            End Get
        End Property
        
        Public Event ItemsRowChanging As ItemsRowChangeEventHandler
        
        Public Event ItemsRowChanged As ItemsRowChangeEventHandler
        
        Public Event ItemsRowDeleting As ItemsRowChangeEventHandler
        
        Public Event ItemsRowDeleted As ItemsRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddItemsRow(ByVal row As ItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddItemsRow(ByVal parentItemsRowByDynamicMenuItems_DynamicMenuItems As ItemsRow, ByVal Group As String, ByVal Value As String, ByVal Sort As Integer, ByVal LockCase As Boolean, ByVal MergeKey As String) As ItemsRow
            Dim rowItemsRow As ItemsRow = CType(Me.NewRow,ItemsRow)
            ' Nothing for ID leaves AutoIncrement to fill it; the parent's element 0 is its ID, so
            ' a parent with ID 5 gives Parent_ID 5, and no parent leaves Parent_ID unset.
            Dim columnValuesArray() As Object = New Object() {Nothing, If(parentItemsRowByDynamicMenuItems_DynamicMenuItems Is Nothing, Nothing, parentItemsRowByDynamicMenuItems_DynamicMenuItems(0)), Group, Value, Sort, LockCase, MergeKey}
            rowItemsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowItemsRow)
            Return rowItemsRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByID(ByVal ID As Integer) As ItemsRow
            Return CType(Me.Rows.Find(New Object() {ID}),ItemsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As System.Data.DataTable
            ' The base clone calls CreateInstance for the new table, then InitVars binds its
            ' column fields.
            Dim cln As ItemsDataTable = CType(MyBase.Clone,ItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ItemsDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnParent_ID = MyBase.Columns("Parent_ID")
            Me.columnGroup = MyBase.Columns("Group")
            Me.columnValue = MyBase.Columns("Value")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnLockCase = MyBase.Columns("LockCase")
            Me.columnMergeKey = MyBase.Columns("MergeKey")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnID = New System.Data.DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnParent_ID = New System.Data.DataColumn("Parent_ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_ID)
            Me.columnGroup = New System.Data.DataColumn("Group", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup)
            Me.columnValue = New System.Data.DataColumn("Value", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue)
            Me.columnSort = New System.Data.DataColumn("Sort", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnLockCase = New System.Data.DataColumn("LockCase", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockCase)
            Me.columnMergeKey = New System.Data.DataColumn("MergeKey", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMergeKey)
            ' The true argument makes this unique constraint the primary key, which FindByID
            ' relies on.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnID}, true))
            ' With the default seed and step, new rows get IDs 0, 1, 2 and so on.
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnValue.AllowDBNull = false
            Me.columnValue.DefaultValue = CType("",String)
            Me.columnSort.AllowDBNull = false
            Me.columnSort.DefaultValue = CType(0,Integer)
            Me.columnLockCase.AllowDBNull = false
            Me.columnLockCase.DefaultValue = CType(false,Boolean)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewItemsRow() As ItemsRow
            Return CType(Me.NewRow,ItemsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ItemsRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ItemsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent ItemsRowChanged(Me, New ItemsRowChangeEvent(CType(e.Row,ItemsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent ItemsRowChanging(Me, New ItemsRowChangeEvent(CType(e.Row,ItemsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ItemsRowDeleted(Me, New ItemsRowChangeEvent(CType(e.Row,ItemsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ItemsRowDeleting(Me, New ItemsRowChangeEvent(CType(e.Row,ItemsRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveItemsRow(ByVal row As ItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DynamicMenuData = New DynamicMenuData()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        ''' <summary>
        ''' Adds a top-level row, one with no parent.
        ''' </summary>
        Public Overloads Function AddItemsRow(ByVal Value As String, ByVal Sort As Integer, ByVal Group As String) As ItemsRow
            Return Me.AddItemsRow(Value, Sort, Group, New System.Nullable(Of Integer)())
        End Function
        
        ''' <summary>
        ''' Parent_ID is written only when a value is given; otherwise it stays null and the row
        ''' counts as top level.
        ''' </summary>
        Public Overloads Function AddItemsRow(ByVal Value As String, ByVal Sort As Integer, ByVal Group As String, ByVal Parent_ID As System.Nullable(Of Integer)) As ItemsRow
            Dim rowItemsRow As ItemsRow = Me.NewItemsRow()
            rowItemsRow.Group = Group
            rowItemsRow.Value = Value
            rowItemsRow.Sort = Sort
            If ((Not (Parent_ID) Is Nothing)  _
                        AndAlso Parent_ID.HasValue) Then
                rowItemsRow.Parent_ID = CType(Parent_ID.Value,Integer)
            End If
            Me.AddItemsRow(rowItemsRow)
            Return rowItemsRow
        End Function
        
        ''' <summary>
        ''' All top-level rows, from every group.
        ''' </summary>
        Public Function GetItemsRows() As ItemsRow()
            Return Me.GetItemsRows(Nothing)
        End Function
        
        Public Function GetItemsRows(ParamArray Groups() As String) As ItemsRow()
            ' Top-level rows are those with a null Parent_ID.
            Dim sql As New System.Text.StringBuilder("[Parent_ID] IS NULL")
            If Groups IsNot Nothing AndAlso Groups.Length > 0 Then
                ' Each single quote is doubled so the filter stays valid, and a Nothing group
                ' becomes an empty string; for groups "Tools" and "It's" the filter gets " AND
                ' [Group] IN('Tools','It''s')".
                sql.AppendFormat(" AND [Group] IN('{0}')", String.Join("','", Array.ConvertAll(Groups, Function(g As String) If(g, "").Replace("'", "''"))))
            End If
            ' Results are ordered by Group, then Sort, then Value.
            Return Me.Select(sql.ToString(), "[Group] ASC, [Sort] ASC, [Value] ASC")
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ItemsRow
        Inherits System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, cached so the properties can reach its column fields.
        ''' </summary>
        Private tableItems As ItemsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableItems = CType(Me.Table,ItemsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ID() As Integer
            Get
                ' ID never holds null, so the cast needs no guard.
                Return CType(Me(Me.tableItems.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableItems.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Parent_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableItems.Parent_IDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Parent_ID' in table 'Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItems.Parent_IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Group() As String
            Get
                Try 
                    Return CType(Me(Me.tableItems.GroupColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Group' in table 'Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableItems.GroupColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Value() As String
            Get
                Return CType(Me(Me.tableItems.ValueColumn),String)
            End Get
            Set
                Me(Me.tableItems.ValueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableItems.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableItems.SortColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LockCase() As Boolean
            Get
                Return CType(Me(Me.tableItems.LockCaseColumn),Boolean)
            End Get
            Set
                Me(Me.tableItems.LockCaseColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MergeKey() As String
            Get
                If Me.IsMergeKeyNull Then
                    Return Nothing
                End If
                Return CType(Me(Me.tableItems.MergeKeyColumn),String)
            End Get
            Set
                Me(Me.tableItems.MergeKeyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemsRowParent() As ItemsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("DynamicMenuItems_DynamicMenuItems")),ItemsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("DynamicMenuItems_DynamicMenuItems"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsParent_IDNull() As Boolean
            Return Me.IsNull(Me.tableItems.Parent_IDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetParent_IDNull()
            Me(Me.tableItems.Parent_IDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGroupNull() As Boolean
            Return Me.IsNull(Me.tableItems.GroupColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGroupNull()
            Me(Me.tableItems.GroupColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMergeKeyNull() As Boolean
            Return Me.IsNull(Me.tableItems.MergeKeyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMergeKeyNull()
            Me(Me.tableItems.MergeKeyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetItemsRows() As ItemsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("DynamicMenuItems_DynamicMenuItems")),ItemsRow())
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ItemsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As ItemsRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ItemsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ItemsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
