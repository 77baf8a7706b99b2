Option Compare Text

Imports DorraNex.Common.Measures.UnitConverters
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports BriroZo.Converters
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler

Namespace DAL

    ''' <summary>
    ''' Typed dataset of print presets, groups and items. Items refer to a preset by ID and to a
    ''' group by name, and constraints are enforced.
    ''' </summary>
    <Serializable(), _
     DesignerCategoryAttribute("code"), _
     ToolboxItemAttribute(True), _
     XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
     XmlRootAttribute("PrintFormattingAccess"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
     GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class PrintFormattingAccess
        Inherits DataSet

        ''' <summary>
        ''' Points at the presets table object held in Tables. InitClass sets it on construction,
        ''' and InitVars rebinds it by the table name after deserialization, cloning, XML reads and
        ''' table removal. It is therefore Nothing whenever the dataset holds no table named
        ''' "PrintFormatPresets".
        ''' </summary>
        Private tablePrintFormatPresets As PrintFormatPresetsDataTable

        ''' <summary>
        ''' Bound the same way, through the table name "PrintFormatGroups". The groups-to-items
        ''' relation uses this table's Name column as its parent key.
        ''' </summary>
        Private tablePrintFormatGroups As PrintFormatGroupsDataTable

        ''' <summary>
        ''' Bound the same way, through the table name "PrintFormatObjects". This table is the child
        ''' side of both relations.
        ''' </summary>
        Private tablePrintFormatObjects As PrintFormatObjectsDataTable

        ''' <summary>
        ''' Links a preset's ID to the Preset_ID of its items. InitVars finds the relation again by
        ''' its name, so the name given in InitClass must match the one the row classes pass to
        ''' ChildRelations and ParentRelations.
        ''' </summary>
        Private relationPrintFormatPresets_PrintFormatObjects As DataRelation

        ''' <summary>
        ''' Links a group's Name to the GroupName of its items. It is found again by name, the same
        ''' way as the presets relation.
        ''' </summary>
        Private relationPrintFormatGroups_PrintFormatObjects As DataRelation

        ''' <summary>
        ''' Backing store for the overridden SchemaSerializationMode property. When IncludeSchema is
        ''' written out with the data, the deserialization constructor and ReadXmlSerializable take
        ''' their typed-table branch when the data is read back.
        ''' </summary>
        Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

        ''' <summary>
        ''' The schema is built between BeginInit and EndInit. The change handlers then keep the
        ''' typed fields bound when tables or relations are removed.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.BeginInit()
            Me.InitClass()
            ' The handlers are attached only after InitClass has added the three tables and two
            ' relations, so building the schema never calls SchemaChanged. From here on, removing
            ' a table or relation rebinds the typed fields.
            Dim schemaChangedHandler As CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Used when the dataset is restored from a serialization stream. InitClass never runs
        ''' here, so the schema comes entirely from the stream. Both paths through the constructor
        ''' end with SchemaChanged attached to both collections, as in the public constructor.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context, False)
            ' In binary form the base constructor has already restored the tables, so only the
            ' dataset's own fields are rebound here, without each table's InitVars.
            If (Me.IsBinarySerialized(info, context) = True) Then
                ' Passing False skips each table's own InitVars. The tables' serialization
                ' constructors already call it when they are restored.
                Me.InitVars(False)
                Dim schemaChangedHandler1 As CollectionChangeEventHandler = AddressOf Me.SchemaChanged
                AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
                AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
                Return
            End If
            ' The schema text is stored in the stream under the key "XmlSchema". Both branches
            ' below need it, so it is read before the mode is checked.
            Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
            ' With an included schema, the schema is first read into a plain DataSet. Each known
            ' table is then added here as its typed class before merging, so Merge fills these
            ' typed tables instead of adding plain ones that the casts in InitVars cannot take.
            If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
                ' A plain DataSet parses the schema first. This shows which of the three known
                ' tables it defines before any table is created on this instance.
                Dim ds As DataSet = New DataSet()
                ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
                ' A table the schema does not define is simply not created, and its typed field
                ' and property stay Nothing after InitVars.
                If (Not (ds.Tables("PrintFormatPresets")) Is Nothing) Then
                    ' The wrapping constructor copies only the table name and a few settings, not
                    ' columns. The columns arrive with the Merge below.
                    MyBase.Tables.Add(New PrintFormatPresetsDataTable(ds.Tables("PrintFormatPresets")))
                End If
                If (Not (ds.Tables("PrintFormatGroups")) Is Nothing) Then
                    MyBase.Tables.Add(New PrintFormatGroupsDataTable(ds.Tables("PrintFormatGroups")))
                End If
                If (Not (ds.Tables("PrintFormatObjects")) Is Nothing) Then
                    MyBase.Tables.Add(New PrintFormatObjectsDataTable(ds.Tables("PrintFormatObjects")))
                End If
                ' These settings come from the stream's schema. This constructor does not run
                ' InitClass, so without these lines the instance would keep the base defaults.
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                ' Brings in the columns, relations and any other tables the schema defines.
                Me.Merge(ds, False, MissingSchemaAction.Add)
                ' Runs after Merge, so each table's InitVars finds the columns Merge has just
                ' added and binds its typed column fields to them.
                Me.InitVars()
            Else
                ' Without an included schema, the schema is read straight into this instance.
                Me.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            End If
            ' Row data is read only after the schema is in place.
            Me.GetSerializationData(info, context)
            ' Attached only once the schema and rows are in place, matching the order used in the
            ' public constructor.
            Dim schemaChangedHandler As CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        End Sub

        <DebuggerNonUserCode(), _
         Browsable(False), _
         DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        Public ReadOnly Property PrintFormatPresets() As PrintFormatPresetsDataTable
            Get
                ' Returns the bound field rather than looking the table up again. It depends on
                ' InitVars having run after any change to the Tables collection, which
                ' SchemaChanged does for removals.
                Return Me.tablePrintFormatPresets
            End Get
        End Property

        <DebuggerNonUserCode(), _
         Browsable(False), _
         DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        Public ReadOnly Property PrintFormatGroups() As PrintFormatGroupsDataTable
            Get
                Return Me.tablePrintFormatGroups
            End Get
        End Property

        <DebuggerNonUserCode(), _
         Browsable(False), _
         DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        Public ReadOnly Property PrintFormatObjects() As PrintFormatObjectsDataTable
            Get
                Return Me.tablePrintFormatObjects
            End Get
        End Property

        <DebuggerNonUserCode(), _
         Browsable(True), _
         DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
        Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
            Get
                Return Me._schemaSerializationMode
            End Get
            Set(ByVal value As SchemaSerializationMode)
                ' The setter only stores the value and does not touch the tables or relations. The
                ' mode matters only when the dataset is next serialized.
                Me._schemaSerializationMode = value
            End Set
        End Property

        <DebuggerNonUserCode(), _
         DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Shadows ReadOnly Property Tables() As DataTableCollection
            Get
                ' Shadows only to hide the property from designer serialization. It returns the
                ' base collection itself, so additions and removals made through it still raise
                ' CollectionChanged and reach SchemaChanged.
                Return MyBase.Tables
            End Get
        End Property

        <DebuggerNonUserCode(), _
         DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Shadows ReadOnly Property Relations() As DataRelationCollection
            Get
                ' Like Tables, this is the base relations collection, and its CollectionChanged
                ' events are still wired to SchemaChanged.
                Return MyBase.Relations
            End Get
        End Property

        <DebuggerNonUserCode()> _
        Protected Overrides Sub InitializeDerivedDataSet()
            ' Builds the same schema as the public constructor but attaches no SchemaChanged
            ' handlers.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function Clone() As DataSet
            ' The base clone copies the schema without rows. InitVars binds the fields to the
            ' copy's own tables, and the serialization mode is carried over separately.
            Dim cln As PrintFormattingAccess = CType(MyBase.Clone, PrintFormattingAccess)
            cln.InitVars()
            cln.SchemaSerializationMode = Me.SchemaSerializationMode
            Return cln
        End Function

        ''' <summary>
        ''' The tables and relations are rebuilt by InitClass, so the designer does not write them
        ''' out. The three table properties below follow the same rule.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Protected Overrides Function ShouldSerializeTables() As Boolean
            Return False
        End Function

        <DebuggerNonUserCode()> _
        Protected Overrides Function ShouldSerializeRelations() As Boolean
            Return False
        End Function

        <DebuggerNonUserCode()> _
        Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
            ' Uses the same table-wrapping steps as the deserialization constructor, for XML read
            ' through IXmlSerializable.
            If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
                ' Clears the current tables and relations so the typed tables built from the
                ' incoming XML do not clash with them by name.
                Me.Reset()
                ' The temporary set reads both schema and rows from the reader. The Merge below
                ' therefore carries data into the typed tables, not just columns.
                Dim ds As DataSet = New DataSet()
                ds.ReadXml(reader)
                If (Not (ds.Tables("PrintFormatPresets")) Is Nothing) Then
                    ' Same table wrapping as the deserialization constructor. An XML document that
                    ' lacks one of the three tables leaves that typed field Nothing.
                    MyBase.Tables.Add(New PrintFormatPresetsDataTable(ds.Tables("PrintFormatPresets")))
                End If
                If (Not (ds.Tables("PrintFormatGroups")) Is Nothing) Then
                    MyBase.Tables.Add(New PrintFormatGroupsDataTable(ds.Tables("PrintFormatGroups")))
                End If
                If (Not (ds.Tables("PrintFormatObjects")) Is Nothing) Then
                    MyBase.Tables.Add(New PrintFormatObjectsDataTable(ds.Tables("PrintFormatObjects")))
                End If
                ' Dataset-level settings are taken from what the reader supplied, replacing the
                ' ones InitClass gave this instance.
                Me.DataSetName = ds.DataSetName
                Me.Prefix = ds.Prefix
                Me.Namespace = ds.Namespace
                Me.Locale = ds.Locale
                Me.CaseSensitive = ds.CaseSensitive
                Me.EnforceConstraints = ds.EnforceConstraints
                ' With preserveChanges False and MissingSchemaAction.Add, incoming rows are taken
                ' as they come, along with any extra columns, relations or tables the XML defines.
                Me.Merge(ds, False, MissingSchemaAction.Add)
                ' Rebinds the dataset fields to the tables just added. Through each table's
                ' InitVars, it also rebinds their column fields.
                Me.InitVars()
            Else
                ' Without an included schema, the data is read into the existing tables, and
                ' InitVars then rebinds the fields in case the read changed them.
                Me.ReadXml(reader)
                Me.InitVars()
            End If
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Function GetSchemaSerializable() As XmlSchema
            Dim stream As MemoryStream = New MemoryStream()
            ' The schema passes through memory. The position must go back to 0, or XmlSchema.Read
            ' would start at the end and find nothing.
            Me.WriteXmlSchema(New XmlTextWriter(stream, Nothing))
            stream.Position = 0
            ' The returned schema is a separate object built from the written XML text.
            ' GetTypedDataSetSchema and each GetTypedTableSchema add it to the caller's
            ' XmlSchemaSet.
            Return XmlSchema.Read(New XmlTextReader(stream), Nothing)
        End Function

        <DebuggerNonUserCode()> _
        Friend Overloads Sub InitVars()
            ' The usual form: rebinds the dataset fields and has every table present rebind its
            ' column fields.
            Me.InitVars(True)
        End Sub

        <DebuggerNonUserCode()> _
        Friend Overloads Sub InitVars(ByVal initTable As Boolean)
            ' If a table of this name exists but is a plain DataTable, CType throws
            ' InvalidCastException. InitClass and the wrapping constructors add the typed class,
            ' and a missing table passes through CType as Nothing.
            Me.tablePrintFormatPresets = CType(MyBase.Tables("PrintFormatPresets"), PrintFormatPresetsDataTable)
            If (initTable = True) Then
                ' For a missing table, the field stays Nothing and the column binding is skipped.
                ' No error is raised here; callers of PrintFormatPresets simply get Nothing.
                If (Not (Me.tablePrintFormatPresets) Is Nothing) Then
                    Me.tablePrintFormatPresets.InitVars()
                End If
            End If
            Me.tablePrintFormatGroups = CType(MyBase.Tables("PrintFormatGroups"), PrintFormatGroupsDataTable)
            If (initTable = True) Then
                If (Not (Me.tablePrintFormatGroups) Is Nothing) Then
                    Me.tablePrintFormatGroups.InitVars()
                End If
            End If
            Me.tablePrintFormatObjects = CType(MyBase.Tables("PrintFormatObjects"), PrintFormatObjectsDataTable)
            If (initTable = True) Then
                If (Not (Me.tablePrintFormatObjects) Is Nothing) Then
                    Me.tablePrintFormatObjects.InitVars()
                End If
            End If
            ' The relations indexer returns Nothing for an unknown name. A schema without these
            ' relations therefore leaves the relation fields Nothing without an error.
            Me.relationPrintFormatPresets_PrintFormatObjects = Me.Relations("PrintFormatPresets_PrintFormatObjects")
            Me.relationPrintFormatGroups_PrintFormatObjects = Me.Relations("PrintFormatGroups_PrintFormatObjects")
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub InitClass()
            ' Called only from the public constructor and from InitializeDerivedDataSet, both
            ' times between BeginInit and EndInit.
            Me.DataSetName = "PrintFormattingAccess"
            Me.Prefix = ""
            ' This namespace is also written into each table schema from GetTypedTableSchema as
            ' the fixed namespace attribute. GetTypedDataSetSchema uses it as the wildcard
            ' namespace.
            Me.Namespace = "http://tempuri.org/_PrintFormattingAccess.xsd"
            ' Constraints are checked as each row is added or changed, so a duplicate primary key
            ' throws ConstraintException at that moment.
            Me.EnforceConstraints = True
            Me.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
            ' The tables must be added before the relations. Each relation is built from columns
            ' that exist only once the table constructors have run their InitClass.
            Me.tablePrintFormatPresets = New PrintFormatPresetsDataTable()
            MyBase.Tables.Add(Me.tablePrintFormatPresets)
            Me.tablePrintFormatGroups = New PrintFormatGroupsDataTable()
            MyBase.Tables.Add(Me.tablePrintFormatGroups)
            Me.tablePrintFormatObjects = New PrintFormatObjectsDataTable()
            MyBase.Tables.Add(Me.tablePrintFormatObjects)
            ' Both relations are created without constraints (the last argument is False). An item
            ' may therefore refer to a preset ID or group name missing from this dataset, and its
            ' parent getters then return Nothing. Deleting a parent does not remove its items.
            Me.relationPrintFormatPresets_PrintFormatObjects = New DataRelation("PrintFormatPresets_PrintFormatObjects", New DataColumn() {Me.tablePrintFormatPresets.IDColumn}, New DataColumn() {Me.tablePrintFormatObjects.Preset_IDColumn}, False)
            Me.Relations.Add(Me.relationPrintFormatPresets_PrintFormatObjects)
            ' Groups are linked to items by name, not by a numeric key.
            Me.relationPrintFormatGroups_PrintFormatObjects = New DataRelation("PrintFormatGroups_PrintFormatObjects", New DataColumn() {Me.tablePrintFormatGroups.NameColumn}, New DataColumn() {Me.tablePrintFormatObjects.GroupNameColumn}, False)
            Me.Relations.Add(Me.relationPrintFormatGroups_PrintFormatObjects)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function ShouldSerializePrintFormatPresets() As Boolean
            Return False
        End Function

        <DebuggerNonUserCode()> _
        Private Function ShouldSerializePrintFormatGroups() As Boolean
            Return False
        End Function

        <DebuggerNonUserCode()> _
        Private Function ShouldSerializePrintFormatObjects() As Boolean
            Return False
        End Function

        <DebuggerNonUserCode()> _
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
            ' Only removals trigger a rebind. A table or relation added later under one of the
            ' known names is not seen by the typed fields until InitVars is called again.
            If (e.Action = CollectionChangeAction.Remove) Then
                Me.InitVars()
            End If
        End Sub

        <DebuggerNonUserCode()> _
        Public Shared Function GetTypedDataSetSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            ' A fresh instance supplies the schema, so this works without an existing dataset and
            ' leaves the caller's data untouched.
            Dim ds As PrintFormattingAccess = New PrintFormattingAccess()
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            xs.Add(ds.GetSchemaSerializable)
            ' The returned complex type is a sequence with one wildcard element in the dataset's
            ' namespace. The full schema added to xs describes what that element may contain.
            Dim any As XmlSchemaAny = New XmlSchemaAny()
            any.Namespace = ds.Namespace
            sequence.Items.Add(any)
            type.Particle = sequence
            Return type
        End Function

        ''' <summary>
        ''' Signature shared by the four preset row events. The event data carries the typed row and
        ''' the DataRowAction.
        ''' </summary>
        Public Delegate Sub PrintFormatPresetsRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintFormatPresetsRowChangeEvent)

        Public Delegate Sub PrintFormatGroupsRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintFormatGroupsRowChangeEvent)

        Public Delegate Sub PrintFormatObjectsRowChangeEventHandler(ByVal sender As Object, ByVal e As PrintFormatObjectsRowChangeEvent)

        ''' <summary>
        ''' One bit per format part, stored in each item's FormatMask column. Parts combine with Or;
        ''' for example, Text Or Font gives 2 + 32 = 34. All is 32767, every bit a Short holds apart
        ''' from its sign bit, so it covers these flags and any later ones up to bit 14.
        ''' </summary>
        <Flags()> _
        Public Enum FormatMask As Short
            ''' <summary>
            ''' New item rows start with this value, because the FormatMask column defaults to 0. To
            ''' test a part, mask the stored Short: 34 And Font gives 32, which is nonzero, so the
            ''' font part is set, while 34 And Color gives 0.
            ''' </summary>
            None = 0
            Visibility = 1
            Text = 2
            Alignment = 4
            Padding = 8
            Color = 16
            Font = 32
            All = 32767
        End Enum

#Region "PrintFormatPresets"

        ''' <summary>
        ''' The collection of all presets, backed by the presets table adapter. It also fetches a
        ''' preset's items straight from the database, by name or by ID.
        ''' </summary>
        Public Class PrintFormatPresetsCollection
            Inherits DorraNex.Common.DAL.Collections.IVTypedRootCollection(Of PrintFormatPresetsDataTable, PrintFormatPresetsRow, PrintFormattingAccessTableAdapters.PrintFormatPresetsTableAdapter)
            ' real collections seem to be singly-instanced...
            Friend Shared ReadOnly Property SingleInstance() As PrintFormatPresetsCollection
                Get
                    ' Created on first read and shared by every later caller for the life of the
                    ' process. The private constructor keeps this the only instance.
                    Static instance As PrintFormatPresetsCollection = New PrintFormatPresetsCollection
                    ' VB initialises a Static local once, under a lock. Two threads that read this
                    ' property first at the same moment still get a single collection.
                    Return instance
                End Get
            End Property
            ''' <summary>
            ''' One adapter shared by all calls of both GetPrintFormatObjects overloads.
            ''' </summary>
            Private Shared s_ObjectsAdapter As New PrintFormattingAccessTableAdapters.PrintFormatObjectsTableAdapter

            ''' <summary>
            ''' Private so instances come only from SingleInstance. The presets are loaded as soon
            ''' as the instance is built.
            ''' </summary>
            Private Sub New()
                MyBase.New("Preset", "Presets", "Preset's", "PrintFormatPreset")
                Me.Load(False)
            End Sub

            ''' <summary>
            ''' Returns the first free name of the form "Preset N", counting from 1, so gaps left by
            ''' deleted presets are filled again. For example, with "Preset 1" and "Preset 3"
            ''' loaded, it returns "Preset 2". Only rows loaded in this collection's table are
            ''' checked, not the database. The loop ends because the table holds a finite number of
            ''' rows.
            ''' </summary>
            Private Function GenerateName() As String
                Dim i As Integer = 1
                Do
                    Dim sName As String = String.Format("Preset {0}", i)
                    ' The name holds only fixed text and digits, so the filter needs no quote
                    ' escaping.
                    Dim sWhere As String = String.Format("Name = '{0}'", sName)
                    ' Select compares text using the table's CaseSensitive setting, which follows
                    ' the dataset and is off unless changed, so "preset 2" also counts as taken.
                    ' Select skips rows marked Deleted but not yet saved, so their names can be
                    ' handed out again.
                    Dim rows() As DataRow = Me.DataTable.Select(sWhere)
                    If rows.Length = 0 Then
                        Return sName
                    End If
                    i += 1
                Loop
            End Function

            ''' <summary>
            ''' Every new preset row gets a unique default name before it is handed out. Name does
            ''' not allow DBNull and would otherwise start as an empty string.
            ''' </summary>
            Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
                ' The base call builds the row through this table's NewRowFromBuilder, so it is
                ' already a PrintFormatPresetsRow and the DirectCast cannot fail.
                Dim row As PrintFormatPresetsRow = DirectCast(MyBase.CreateNewRow_Implementation, PrintFormatPresetsRow)
                ' The row is still detached here, so GenerateName checks only rows already in the
                ' table. A name such as "Preset 12" stays well under the column's 64-character
                ' limit.
                row.Name = GenerateName()
                Return row
            End Function

            ''' <summary>
            ''' Reads the items of the named preset from the database. The rows held in this
            ''' collection are not consulted.
            ''' </summary>
            Public Shared Function GetPrintFormatObjects(ByVal PresetName As String) As PrintFormatObjectsDataTable
                ' Nothing is cached here. Per-row caching of a preset's items happens in
                ' PrintFormatPresetsRow.PrintFormatObjects, which calls the ID overload.
                Return s_ObjectsAdapter.GetDataByPresetName(PresetName)
            End Function
            ''' <summary>
            ''' The same lookup, keyed by preset ID.
            ''' </summary>
            Public Shared Function GetPrintFormatObjects(ByVal PresetID As Integer) As PrintFormatObjectsDataTable
                ' Returns the items of one preset, the shape that PresetID and FindByNameGroupName
                ' on the returned table expect.
                Return s_ObjectsAdapter.GetData(PresetID)
            End Function
        End Class

        <Serializable(), _
         XmlSchemaProviderAttribute("GetTypedTableSchema"), _
         GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatPresetsDataTable
            Inherits DataTable
            Implements IEnumerable

            Private columnID As DataColumn

            Private columnName As DataColumn

            ''' <summary>
            ''' Raised from OnRowChanging after the base handlers have run. A handler that throws
            ''' stops the change, as with any DataTable RowChanging handler.
            ''' </summary>
            Public Event PrintFormatPresetsRowChanging As PrintFormatPresetsRowChangeEventHandler

            Public Event PrintFormatPresetsRowChanged As PrintFormatPresetsRowChangeEventHandler

            Public Event PrintFormatPresetsRowDeleting As PrintFormatPresetsRowChangeEventHandler

            Public Event PrintFormatPresetsRowDeleted As PrintFormatPresetsRowChangeEventHandler

            ''' <summary>
            ''' Equal to the default Preset_ID of item rows. An item row added without a preset ID
            ''' therefore refers to this preset.
            ''' </summary>
            Friend Const FactoryPresetID As Integer = 0

            <DebuggerNonUserCode()> _
            Public Sub New()
                MyBase.New()
                ' The name is set before InitClass and before the dataset adds the table, because
                ' InitVars and the relations find tables by this name.
                Me.TableName = "PrintFormatPresets"
                Me.BeginInit()
                Me.InitClass()
                Me.EndInit()
            End Sub

            <DebuggerNonUserCode()> _
            Friend Sub New(ByVal table As DataTable)
                MyBase.New()
                ' The source table must belong to a DataSet, because the comparisons below read
                ' that dataset's settings. Both callers pass tables from the DataSet they have
                ' just read.
                Me.TableName = table.TableName
                ' Copies only the settings that differ from the source table's dataset, so the
                ' rest follow whatever dataset this table joins. Locales are compared by their
                ' names.
                If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                    Me.CaseSensitive = table.CaseSensitive
                End If
                ' Option Compare Text makes this comparison, and the namespace comparison below,
                ' case-insensitive.
                If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                    Me.Locale = table.Locale
                End If
                If (table.Namespace <> table.DataSet.Namespace) Then
                    Me.Namespace = table.Namespace
                End If
                ' Prefix and minimum capacity are copied every time, whatever the source dataset
                ' holds.
                Me.Prefix = table.Prefix
                Me.MinimumCapacity = table.MinimumCapacity
            End Sub

            <DebuggerNonUserCode()> _
            Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
                MyBase.New(info, context)
                ' The base constructor restores the columns from the stream. InitClass does not
                ' run here, so InitVars points the typed column fields at the restored columns.
                Me.InitVars()
            End Sub

            <DebuggerNonUserCode()> _
            Public ReadOnly Property IDColumn() As DataColumn
                Get
                    Return Me.columnID
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property NameColumn() As DataColumn
                Get
                    Return Me.columnName
                End Get
            End Property

            <DebuggerNonUserCode(), _
             Browsable(False)> _
            Public ReadOnly Property Count() As Integer
                Get
                    ' Counts every row in Rows, including rows marked Deleted that have not yet
                    ' been accepted or saved.
                    Return Me.Rows.Count
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public Default ReadOnly Property Item(ByVal index As Integer) As PrintFormatPresetsRow
                Get
                    ' Indexes Rows in insertion order. Reading the values of a Deleted row
                    ' returned here throws.
                    Return CType(Me.Rows(index), PrintFormatPresetsRow)
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public Overloads Sub AddPrintFormatPresetsRow(ByVal row As PrintFormatPresetsRow)
                ' Throws if the row already belongs to a table or breaks a constraint, such as a
                ' duplicate ID.
                Me.Rows.Add(row)
            End Sub

            <DebuggerNonUserCode()> _
            Public Overloads Function AddPrintFormatPresetsRow(ByVal Name As String) As PrintFormatPresetsRow
                Dim rowPrintFormatPresetsRow As PrintFormatPresetsRow = CType(Me.NewRow, PrintFormatPresetsRow)
                ' Nothing in the ID slot lets the auto-increment value stand.
                Dim columnValuesArray() As Object = New Object() {Nothing, Name}
                rowPrintFormatPresetsRow.ItemArray = columnValuesArray
                ' Adding the row assigns the next auto-increment ID and checks Name against its
                ' 64-character limit.
                Me.Rows.Add(rowPrintFormatPresetsRow)
                Return rowPrintFormatPresetsRow
            End Function

            <DebuggerNonUserCode()> _
            Public Function FindByID(ByVal ID As Integer) As PrintFormatPresetsRow
                ' Returns Nothing when no preset has that ID.
                Return CType(Me.Rows.Find(New Object() {ID}), PrintFormatPresetsRow)
            End Function

            <DebuggerNonUserCode()> _
            Public Overridable Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                ' Enumerates DataRow objects, including Deleted ones. A For Each over this table
                ' with a typed loop variable casts each row as it goes.
                Return Me.Rows.GetEnumerator
            End Function

            <DebuggerNonUserCode()> _
            Public Overrides Function Clone() As DataTable
                Dim cln As PrintFormatPresetsDataTable = CType(MyBase.Clone, PrintFormatPresetsDataTable)
                ' The base clone copies the columns but leaves the typed column fields unset, so
                ' InitVars binds them to the copy's columns.
                cln.InitVars()
                Return cln
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function CreateInstance() As DataTable
                ' The base Clone and Copy create the new table through this method, which is why
                ' the CType in Clone succeeds.
                Return New PrintFormatPresetsDataTable()
            End Function

            <DebuggerNonUserCode()> _
            Friend Sub InitVars()
                ' Looks the columns up by name. A column missing from the schema leaves its field
                ' Nothing.
                Me.columnID = Me.Columns("ID")
                Me.columnName = Me.Columns("Name")
            End Sub

            <DebuggerNonUserCode()> _
            Private Sub InitClass()
                ' AddPrintFormatPresetsRow's value array assumes this column order: ID first, then
                ' Name.
                Me.columnID = New DataColumn("ID", GetType(Integer), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnID)
                Me.columnName = New DataColumn("Name", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnName)
                ' Primary key on ID, which FindByID depends on.
                Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, True))
                ' IDs are produced locally by auto-increment and cannot be written once the row is
                ' in the table.
                Me.columnID.AutoIncrement = True
                ' With the default seed and step, a preset added to an empty table gets ID 0, the
                ' same value as FactoryPresetID.
                Me.columnID.AllowDBNull = False
                Me.columnID.ReadOnly = True
                ' Repeats the primary key's uniqueness rule on the column itself.
                Me.columnID.Unique = True
                Me.columnName.AllowDBNull = False
                ' A new row starts with an empty name. The presets collection replaces it at once
                ' with a generated name.
                Me.columnName.DefaultValue = CType("", String)
                ' Writing a longer string throws ArgumentException. The limit is checked on every
                ' write, not only when the data is saved.
                Me.columnName.MaxLength = 64
            End Sub

            <DebuggerNonUserCode()> _
            Public Function NewPrintFormatPresetsRow() As PrintFormatPresetsRow
                ' Returns a detached row filled with the column defaults. It joins the table only
                ' through AddPrintFormatPresetsRow or Rows.Add.
                Return CType(Me.NewRow, PrintFormatPresetsRow)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                ' Makes every row of this table a typed row, which the DirectCast in the column
                ' changing handler and the typed accessors rely on.
                Return New PrintFormatPresetsRow(builder)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function GetRowType() As Type
                ' Typed row arrays, such as those that Select returns, are created with this row
                ' type.
                Return GetType(PrintFormatPresetsRow)
            End Function

            ''' <summary>
            ''' The base handlers run first. The typed event is raised only when it has subscribers.
            ''' </summary>
            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                ' PrintFormatPresetsRowChangedEvent is the hidden field VB keeps for the event. It
                ' is Nothing when there are no subscribers, and then no event data is built.
                If (Not (Me.PrintFormatPresetsRowChangedEvent) Is Nothing) Then
                    RaiseEvent PrintFormatPresetsRowChanged(Me, New PrintFormatPresetsRowChangeEvent(CType(e.Row, PrintFormatPresetsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.PrintFormatPresetsRowChangingEvent) Is Nothing) Then
                    ' Raised before the change is stored. A handler that throws cancels the
                    ' change.
                    RaiseEvent PrintFormatPresetsRowChanging(Me, New PrintFormatPresetsRowChangeEvent(CType(e.Row, PrintFormatPresetsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
                ' The row is already in the Deleted state here, so handlers can no longer read its
                ' current values.
                MyBase.OnRowDeleted(e)
                If (Not (Me.PrintFormatPresetsRowDeletedEvent) Is Nothing) Then
                    RaiseEvent PrintFormatPresetsRowDeleted(Me, New PrintFormatPresetsRowChangeEvent(CType(e.Row, PrintFormatPresetsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
                ' Raised before the row is marked Deleted, while its values can still be read.
                MyBase.OnRowDeleting(e)
                If (Not (Me.PrintFormatPresetsRowDeletingEvent) Is Nothing) Then
                    RaiseEvent PrintFormatPresetsRowDeleting(Me, New PrintFormatPresetsRowChangeEvent(CType(e.Row, PrintFormatPresetsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Public Sub RemovePrintFormatPresetsRow(ByVal row As PrintFormatPresetsRow)
                ' Removes the row outright instead of marking it Deleted. A table adapter update
                ' therefore has no pending delete to send for it.
                Me.Rows.Remove(row)
            End Sub

            <DebuggerNonUserCode()> _
            Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
                Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
                Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
                ' A new dataset is built on every call, only to produce the schema.
                Dim ds As PrintFormattingAccess = New PrintFormattingAccess()
                xs.Add(ds.GetSchemaSerializable)
                ' An optional, repeatable wildcard for the XML Schema namespace, which lets an
                ' inline schema come before the data. Lax processing validates content only where
                ' a definition is found.
                Dim any1 As XmlSchemaAny = New XmlSchemaAny()
                any1.Namespace = "http://www.w3.org/2001/XMLSchema"
                any1.MinOccurs = New Decimal(0)
                any1.MaxOccurs = Decimal.MaxValue
                any1.ProcessContents = XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any1)
                ' Exactly one element from the diffgram namespace must follow; it carries the
                ' rows.
                Dim any2 As XmlSchemaAny = New XmlSchemaAny()
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
                any2.MinOccurs = New Decimal(1)
                any2.ProcessContents = XmlSchemaContentProcessing.Lax
                sequence.Items.Add(any2)
                ' The fixed attributes record the dataset namespace and the typed table class
                ' name, so a reader can tell which table type the content belongs to.
                Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
                attribute1.Name = "namespace"
                attribute1.FixedValue = ds.Namespace
                type.Attributes.Add(attribute1)
                Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
                attribute2.Name = "tableTypeName"
                attribute2.FixedValue = "PrintFormatPresetsDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Return type
            End Function
        End Class

#End Region

#Region "PrintFormatGroups"

        <Serializable(), _
         XmlSchemaProviderAttribute("GetTypedTableSchema"), _
         GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatGroupsDataTable
            Inherits DataTable
            Implements IEnumerable

            Private columnName As DataColumn

            Private columnDisplayName As DataColumn

            Private columnNotes As DataColumn

            Private columnSort As DataColumn

            Public Event PrintFormatGroupsRowChanging As PrintFormatGroupsRowChangeEventHandler

            Public Event PrintFormatGroupsRowChanged As PrintFormatGroupsRowChangeEventHandler

            Public Event PrintFormatGroupsRowDeleting As PrintFormatGroupsRowChangeEventHandler

            Public Event PrintFormatGroupsRowDeleted As PrintFormatGroupsRowChangeEventHandler

            <DebuggerNonUserCode()> _
            Public Sub New()
                MyBase.New()
                ' The same naming rule as the presets table: InitVars and the items relation find
                ' this table by "PrintFormatGroups".
                Me.TableName = "PrintFormatGroups"
                Me.BeginInit()
                Me.InitClass()
                Me.EndInit()
            End Sub

            <DebuggerNonUserCode()> _
            Friend Sub New(ByVal table As DataTable)
                MyBase.New()
                Me.TableName = table.TableName
                ' Copies settings from the source table the same way as the presets table's
                ' wrapping constructor, with the same case-insensitive comparisons.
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

            <DebuggerNonUserCode()> _
            Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
                MyBase.New(info, context)
                ' Binds the typed column fields to the columns that the base constructor restored.
                Me.InitVars()
            End Sub

            <DebuggerNonUserCode()> _
            Public ReadOnly Property NameColumn() As DataColumn
                Get
                    Return Me.columnName
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property DisplayNameColumn() As DataColumn
                Get
                    Return Me.columnDisplayName
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property NotesColumn() As DataColumn
                Get
                    Return Me.columnNotes
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property SortColumn() As DataColumn
                Get
                    Return Me.columnSort
                End Get
            End Property

            <DebuggerNonUserCode(), _
             Browsable(False)> _
            Public ReadOnly Property Count() As Integer
                Get
                    ' Includes Deleted rows until their changes are accepted.
                    Return Me.Rows.Count
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public Default ReadOnly Property Item(ByVal index As Integer) As PrintFormatGroupsRow
                Get
                    Return CType(Me.Rows(index), PrintFormatGroupsRow)
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public Overloads Sub AddPrintFormatGroupsRow(ByVal row As PrintFormatGroupsRow)
                ' Throws on a duplicate Name, because Name is the primary key.
                Me.Rows.Add(row)
            End Sub

            <DebuggerNonUserCode()> _
            Public Overloads Function AddPrintFormatGroupsRow(ByVal Name As String, ByVal DisplayName As String, ByVal Notes As String, ByVal Sort As Integer) As PrintFormatGroupsRow
                Dim rowPrintFormatGroupsRow As PrintFormatGroupsRow = CType(Me.NewRow, PrintFormatGroupsRow)
                ' Values go in column order: Name, DisplayName, Notes, Sort. A Nothing element
                ' keeps the column's default, so passing Nothing for Notes leaves it DBNull, since
                ' Notes has no default value.
                Dim columnValuesArray() As Object = New Object() {Name, DisplayName, Notes, Sort}
                rowPrintFormatGroupsRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowPrintFormatGroupsRow)
                Return rowPrintFormatGroupsRow
            End Function

            <DebuggerNonUserCode()> _
            Public Function FindByName(ByVal Name As String) As PrintFormatGroupsRow
                ' Returns Nothing when no group has that name.
                Return CType(Me.Rows.Find(New Object() {Name}), PrintFormatGroupsRow)
            End Function

            <DebuggerNonUserCode()> _
            Public Overridable Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function

            <DebuggerNonUserCode()> _
            Public Overrides Function Clone() As DataTable
                Dim cln As PrintFormatGroupsDataTable = CType(MyBase.Clone, PrintFormatGroupsDataTable)
                cln.InitVars()
                Return cln
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function CreateInstance() As DataTable
                Return New PrintFormatGroupsDataTable()
            End Function

            <DebuggerNonUserCode()> _
            Friend Sub InitVars()
                ' Rebinds by column name, so it works on columns that Merge or deserialization
                ' created.
                Me.columnName = Me.Columns("Name")
                Me.columnDisplayName = Me.Columns("DisplayName")
                Me.columnNotes = Me.Columns("Notes")
                Me.columnSort = Me.Columns("Sort")
            End Sub

            <DebuggerNonUserCode()> _
            Private Sub InitClass()
                ' This column order is the one the value array in AddPrintFormatGroupsRow relies
                ' on.
                Me.columnName = New DataColumn("Name", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnName)
                Me.columnDisplayName = New DataColumn("DisplayName", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnDisplayName)
                Me.columnNotes = New DataColumn("Notes", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnNotes)
                Me.columnSort = New DataColumn("Sort", GetType(Integer), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnSort)
                ' Primary key on Name. FindByName and the items relation both key on it.
                Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnName}, True))
                ' Name and DisplayName forbid DBNull and have no default. A row added without both
                ' set throws NoNullAllowedException.
                Me.columnName.AllowDBNull = False
                Me.columnName.Unique = True
                Me.columnName.MaxLength = 64
                Me.columnDisplayName.AllowDBNull = False
                Me.columnDisplayName.MaxLength = 128
                ' Notes has no practical length limit. Sort has neither a default nor a ban on
                ' nulls, so a new group's Sort is DBNull until it is set.
                Me.columnNotes.MaxLength = Integer.MaxValue
            End Sub

            <DebuggerNonUserCode()> _
            Public Function NewPrintFormatGroupsRow() As PrintFormatGroupsRow
                Return CType(Me.NewRow, PrintFormatGroupsRow)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                ' Every row built for this table is a PrintFormatGroupsRow, which the typed
                ' indexer and FindByName rely on.
                Return New PrintFormatGroupsRow(builder)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function GetRowType() As Type
                Return GetType(PrintFormatGroupsRow)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                ' The same pattern as the presets table: the typed event is raised after the base
                ' handlers, and only when it has subscribers.
                If (Not (Me.PrintFormatGroupsRowChangedEvent) Is Nothing) Then
                    RaiseEvent PrintFormatGroupsRowChanged(Me, New PrintFormatGroupsRowChangeEvent(CType(e.Row, PrintFormatGroupsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.PrintFormatGroupsRowChangingEvent) Is Nothing) Then
                    RaiseEvent PrintFormatGroupsRowChanging(Me, New PrintFormatGroupsRowChangeEvent(CType(e.Row, PrintFormatGroupsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.PrintFormatGroupsRowDeletedEvent) Is Nothing) Then
                    RaiseEvent PrintFormatGroupsRowDeleted(Me, New PrintFormatGroupsRowChangeEvent(CType(e.Row, PrintFormatGroupsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.PrintFormatGroupsRowDeletingEvent) Is Nothing) Then
                    RaiseEvent PrintFormatGroupsRowDeleting(Me, New PrintFormatGroupsRowChangeEvent(CType(e.Row, PrintFormatGroupsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Public Sub RemovePrintFormatGroupsRow(ByVal row As PrintFormatGroupsRow)
                ' Removes the row outright, like the presets version. Items that held this group's
                ' name keep that GroupName and simply find no parent.
                Me.Rows.Remove(row)
            End Sub

            <DebuggerNonUserCode()> _
            Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
                ' The same schema shape as the presets table's version; only the fixed
                ' tableTypeName differs.
                Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
                Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
                Dim ds As PrintFormattingAccess = New PrintFormattingAccess()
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
                attribute2.FixedValue = "PrintFormatGroupsDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Return type
            End Function
        End Class

#End Region

#Region "PrintFormatObjects"

        <Serializable(), _
         XmlSchemaProviderAttribute("GetTypedTableSchema"), _
         GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatObjectsDataTable
            Inherits DataTable
            Implements IEnumerable

            ''' <summary>
            ''' Integer key of the owning preset and the first part of this table's primary key.
            ''' </summary>
            Private columnPreset_ID As DataColumn

            ''' <summary>
            ''' Holds a group's Name rather than a numeric ID.
            ''' </summary>
            Private columnGroupName As DataColumn

            Private columnName As DataColumn

            Private columnDisplayName As DataColumn

            ''' <summary>
            ''' Short column that holds FormatMask flag values.
            ''' </summary>
            Private columnFormatMask As DataColumn

            Private columnVisible As DataColumn

            Private columnText As DataColumn

            Private columnFontName As DataColumn

            Private columnFontSize As DataColumn

            Private columnFontStyle As DataColumn

            ''' <summary>
            ''' A colour kept as text. It is parsed into the row's ForeColor cache on first read.
            ''' </summary>
            Private columnForeColorString As DataColumn

            Private columnBackColorString As DataColumn

            Private columnPaddingAfter As DataColumn

            Private columnPaddingBefore As DataColumn

            Private columnAlignment As DataColumn

            Private columnNotes As DataColumn

            Public Event PrintFormatObjectsRowChanging As PrintFormatObjectsRowChangeEventHandler

            Public Event PrintFormatObjectsRowChanged As PrintFormatObjectsRowChangeEventHandler

            Public Event PrintFormatObjectsRowDeleting As PrintFormatObjectsRowChangeEventHandler

            Public Event PrintFormatObjectsRowDeleted As PrintFormatObjectsRowChangeEventHandler

            <DebuggerNonUserCode()> _
            Public Sub New()
                MyBase.New()
                ' The name is set before InitClass, because the relations and InitVars find this
                ' table by "PrintFormatObjects".
                Me.TableName = "PrintFormatObjects"
                Me.BeginInit()
                Me.InitClass()
                Me.EndInit()
            End Sub

            <DebuggerNonUserCode()> _
            Friend Sub New(ByVal table As DataTable)
                MyBase.New()
                Me.TableName = table.TableName
                ' Same settings copy as the other two tables' wrapping constructors.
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

            <DebuggerNonUserCode()> _
            Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
                MyBase.New(info, context)
                ' Binds the typed column fields to the restored columns, because InitClass does
                ' not run on this path.
                Me.InitVars()
            End Sub

            <DebuggerNonUserCode()> _
            Public ReadOnly Property Preset_IDColumn() As DataColumn
                Get
                    ' The presets relation uses this column as its child key.
                    Return Me.columnPreset_ID
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property GroupNameColumn() As DataColumn
                Get
                    Return Me.columnGroupName
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property NameColumn() As DataColumn
                Get
                    Return Me.columnName
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property DisplayNameColumn() As DataColumn
                Get
                    Return Me.columnDisplayName
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property FormatMaskColumn() As DataColumn
                Get
                    Return Me.columnFormatMask
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property VisibleColumn() As DataColumn
                Get
                    Return Me.columnVisible
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property TextColumn() As DataColumn
                Get
                    Return Me.columnText
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property FontNameColumn() As DataColumn
                Get
                    Return Me.columnFontName
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property FontSizeColumn() As DataColumn
                Get
                    Return Me.columnFontSize
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property FontStyleColumn() As DataColumn
                Get
                    Return Me.columnFontStyle
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property ForeColorStringColumn() As DataColumn
                Get
                    Return Me.columnForeColorString
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property BackColorStringColumn() As DataColumn
                Get
                    Return Me.columnBackColorString
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property PaddingAfterColumn() As DataColumn
                Get
                    Return Me.columnPaddingAfter
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property PaddingBeforeColumn() As DataColumn
                Get
                    Return Me.columnPaddingBefore
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property AlignmentColumn() As DataColumn
                Get
                    Return Me.columnAlignment
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property NotesColumn() As DataColumn
                Get
                    Return Me.columnNotes
                End Get
            End Property

            <DebuggerNonUserCode(), _
             Browsable(False)> _
            Public ReadOnly Property Count() As Integer
                Get
                    ' Counts Deleted rows as well, until their changes are accepted.
                    Return Me.Rows.Count
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public Default ReadOnly Property Item(ByVal index As Integer) As PrintFormatObjectsRow
                Get
                    Return CType(Me.Rows(index), PrintFormatObjectsRow)
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public Overloads Sub AddPrintFormatObjectsRow(ByVal row As PrintFormatObjectsRow)
                ' Throws if the composite key of preset ID, name and group name is already taken.
                Me.Rows.Add(row)
            End Sub

            <DebuggerNonUserCode()> _
            Public Overloads Function AddPrintFormatObjectsRow(ByVal parentPrintFormatPresetsRowByPrintFormatPresets_PrintFormatObjects As PrintFormatPresetsRow, ByVal parentPrintFormatGroupsRowByPrintFormatGroups_PrintFormatObjects As PrintFormatGroupsRow, ByVal Name As String, ByVal DisplayName As String, ByVal FormatMask As Short, ByVal Visible As Boolean, ByVal Text As String, ByVal FontName As String, ByVal FontSize As Double, ByVal FontStyle As Integer, ByVal ForeColorString As String, ByVal BackColorString As String, ByVal PaddingAfter As Double, ByVal PaddingBefore As Double, ByVal Alignment As Integer, ByVal Notes As String) As PrintFormatObjectsRow
                Dim rowPrintFormatObjectsRow As PrintFormatObjectsRow = CType(Me.NewRow, PrintFormatObjectsRow)
                ' Each parent row supplies its key from its first column: the preset's ID and the
                ' group's Name. Both parents must be given, because a Nothing parent throws before
                ' the row is built.
                Dim columnValuesArray() As Object = New Object() {parentPrintFormatPresetsRowByPrintFormatPresets_PrintFormatObjects(0), parentPrintFormatGroupsRowByPrintFormatGroups_PrintFormatObjects(0), Name, DisplayName, FormatMask, Visible, Text, FontName, FontSize, FontStyle, ForeColorString, BackColorString, PaddingAfter, PaddingBefore, Alignment, Notes}
                ' Sixteen values, in the order InitClass adds the columns. Nothing for a string
                ' argument keeps that column's default: an empty string for Text, FontName and the
                ' colour strings, and DBNull for Notes.
                rowPrintFormatObjectsRow.ItemArray = columnValuesArray
                ' Adding the row checks the composite key and every string length limit.
                Me.Rows.Add(rowPrintFormatObjectsRow)
                Return rowPrintFormatObjectsRow
            End Function

            ''' <summary>
            ''' The arguments follow key order, with Name before GroupName, even though GroupName is
            ''' the earlier column in the table.
            ''' </summary>
            <DebuggerNonUserCode()> _
            Public Function FindByPreset_IDNameGroupName(ByVal Preset_ID As Integer, ByVal Name As String, ByVal GroupName As String) As PrintFormatObjectsRow
                ' Returns Nothing when no row matches all three keys.
                Return CType(Me.Rows.Find(New Object() {Preset_ID, Name, GroupName}), PrintFormatObjectsRow)
            End Function

            <DebuggerNonUserCode()> _
            Public Overridable Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function

            <DebuggerNonUserCode()> _
            Public Overrides Function Clone() As DataTable
                ' The base clone copies the columns, and InitVars binds the copy's typed column
                ' fields to them.
                Dim cln As PrintFormatObjectsDataTable = CType(MyBase.Clone, PrintFormatObjectsDataTable)
                cln.InitVars()
                Return cln
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function CreateInstance() As DataTable
                ' The base Clone and Copy create tables through this method, so the CType in Clone
                ' succeeds.
                Return New PrintFormatObjectsDataTable()
            End Function

            <DebuggerNonUserCode()> _
            Friend Sub InitVars()
                ' Each field is found by column name, so after a Merge these bind to the merged
                ' columns.
                Me.columnPreset_ID = Me.Columns("Preset_ID")
                Me.columnGroupName = Me.Columns("GroupName")
                Me.columnName = Me.Columns("Name")
                Me.columnDisplayName = Me.Columns("DisplayName")
                Me.columnFormatMask = Me.Columns("FormatMask")
                Me.columnVisible = Me.Columns("Visible")
                Me.columnText = Me.Columns("Text")
                Me.columnFontName = Me.Columns("FontName")
                Me.columnFontSize = Me.Columns("FontSize")
                Me.columnFontStyle = Me.Columns("FontStyle")
                Me.columnForeColorString = Me.Columns("ForeColorString")
                Me.columnBackColorString = Me.Columns("BackColorString")
                Me.columnPaddingAfter = Me.Columns("PaddingAfter")
                Me.columnPaddingBefore = Me.Columns("PaddingBefore")
                Me.columnAlignment = Me.Columns("Alignment")
                Me.columnNotes = Me.Columns("Notes")
            End Sub

            <DebuggerNonUserCode()> _
            Private Sub InitClass()
                ' This order fixes the ItemArray positions that AddPrintFormatObjectsRow uses:
                ' Preset_ID at position 0 through Notes at position 15.
                Me.columnPreset_ID = New DataColumn("Preset_ID", GetType(Integer), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnPreset_ID)
                Me.columnGroupName = New DataColumn("GroupName", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnGroupName)
                Me.columnName = New DataColumn("Name", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnName)
                Me.columnDisplayName = New DataColumn("DisplayName", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnDisplayName)
                Me.columnFormatMask = New DataColumn("FormatMask", GetType(Short), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnFormatMask)
                Me.columnVisible = New DataColumn("Visible", GetType(Boolean), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnVisible)
                Me.columnText = New DataColumn("Text", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnText)
                Me.columnFontName = New DataColumn("FontName", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnFontName)
                Me.columnFontSize = New DataColumn("FontSize", GetType(Double), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnFontSize)
                Me.columnFontStyle = New DataColumn("FontStyle", GetType(Integer), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnFontStyle)
                Me.columnForeColorString = New DataColumn("ForeColorString", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnForeColorString)
                Me.columnBackColorString = New DataColumn("BackColorString", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnBackColorString)
                Me.columnPaddingAfter = New DataColumn("PaddingAfter", GetType(Double), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnPaddingAfter)
                Me.columnPaddingBefore = New DataColumn("PaddingBefore", GetType(Double), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnPaddingBefore)
                Me.columnAlignment = New DataColumn("Alignment", GetType(Integer), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnAlignment)
                Me.columnNotes = New DataColumn("Notes", GetType(String), Nothing, MappingType.Element)
                Me.Columns.Add(Me.columnNotes)
                ' Primary key over preset ID, item name and group name, in that order.
                ' FindByPreset_IDNameGroupName passes its keys in this same order. The same item
                ' name may appear in different groups or presets.
                Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnPreset_ID, Me.columnName, Me.columnGroupName}, True))
                ' Preset_ID cannot be DBNull. With its default of 0, an item added without a
                ' preset belongs to preset 0.
                Me.columnPreset_ID.AllowDBNull = False
                ' Read-only once the row is in the table. The preset ID must be set before the row
                ' is added, as AddPrintFormatObjectsRow does through ItemArray.
                Me.columnPreset_ID.ReadOnly = True
                ' Zero matches FactoryPresetID.
                Me.columnPreset_ID.DefaultValue = CType(0, Integer)
                ' An item left with the empty group name has a parent only if some group has an
                ' empty Name; otherwise PrintFormatGroupsRow returns Nothing.
                Me.columnGroupName.AllowDBNull = False
                Me.columnGroupName.DefaultValue = CType("", String)
                Me.columnGroupName.MaxLength = 64
                ' Name also defaults to the empty string. Two items added to the same preset and
                ' group without names therefore collide on the primary key.
                Me.columnName.AllowDBNull = False
                Me.columnName.DefaultValue = CType("", String)
                Me.columnName.MaxLength = 64
                ' ToString shows DisplayName, so an item with no display name appears as an empty
                ' entry in lists.
                Me.columnDisplayName.AllowDBNull = False
                Me.columnDisplayName.DefaultValue = CType("", String)
                Me.columnDisplayName.MaxLength = 128
                ' The default of 0 is FormatMask.None.
                Me.columnFormatMask.AllowDBNull = False
                Me.columnFormatMask.DefaultValue = CType(0, Short)
                ' Visible and the format columns below allow DBNull. The string getters turn
                ' DBNull into an empty string, while the other getters throw
                ' StrongTypingException.
                Me.columnVisible.DefaultValue = CType(True, Boolean)
                Me.columnText.DefaultValue = CType("", String)
                Me.columnText.MaxLength = Integer.MaxValue
                Me.columnFontName.DefaultValue = CType("", String)
                Me.columnFontName.MaxLength = 128
                ' Size in points used when a row is created without one.
                Me.columnFontSize.DefaultValue = CType(8.25R, Double)
                ' 0 is FontStyle.Regular in System.Drawing, so a new row's Font is regular.
                Me.columnFontStyle.DefaultValue = CType(0, Integer)
                Me.columnForeColorString.DefaultValue = CType("", String)
                ' Strings from Color.Name, either a colour's name or eight hex digits, fit within
                ' 32 characters.
                Me.columnForeColorString.MaxLength = 32
                Me.columnBackColorString.DefaultValue = CType("", String)
                Me.columnBackColorString.MaxLength = 32
                Me.columnPaddingAfter.DefaultValue = CType(0.0R, Double)
                Me.columnPaddingBefore.DefaultValue = CType(0.0R, Double)
                Me.columnAlignment.DefaultValue = CType(0, Integer)
                ' Item notes are limited to 256 characters, unlike group notes, whose limit is
                ' Integer.MaxValue.
                Me.columnNotes.MaxLength = 256
            End Sub

            <DebuggerNonUserCode()> _
            Public Function NewPrintFormatObjectsRow() As PrintFormatObjectsRow
                ' Returns a detached row that holds the defaults set in InitClass.
                Return CType(Me.NewRow, PrintFormatObjectsRow)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                ' Makes every row of this table a PrintFormatObjectsRow, so the DirectCast in the
                ' column changing handler always succeeds.
                Return New PrintFormatObjectsRow(builder)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Function GetRowType() As Type
                ' GetChildRows on the preset and group rows creates its array with this type,
                ' which is why casting the result to PrintFormatObjectsRow() works.
                Return GetType(PrintFormatObjectsRow)
            End Function

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                ' The same pattern again: the typed event is raised after the base handlers, and
                ' only with subscribers.
                If (Not (Me.PrintFormatObjectsRowChangedEvent) Is Nothing) Then
                    RaiseEvent PrintFormatObjectsRowChanged(Me, New PrintFormatObjectsRowChangeEvent(CType(e.Row, PrintFormatObjectsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.PrintFormatObjectsRowChangingEvent) Is Nothing) Then
                    ' Raised before the change is stored. A handler that throws cancels it.
                    RaiseEvent PrintFormatObjectsRowChanging(Me, New PrintFormatObjectsRowChangeEvent(CType(e.Row, PrintFormatObjectsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.PrintFormatObjectsRowDeletedEvent) Is Nothing) Then
                    RaiseEvent PrintFormatObjectsRowDeleted(Me, New PrintFormatObjectsRowChangeEvent(CType(e.Row, PrintFormatObjectsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.PrintFormatObjectsRowDeletingEvent) Is Nothing) Then
                    RaiseEvent PrintFormatObjectsRowDeleting(Me, New PrintFormatObjectsRowChangeEvent(CType(e.Row, PrintFormatObjectsRow), e.Action))
                End If
            End Sub

            <DebuggerNonUserCode()> _
            Public Sub RemovePrintFormatObjectsRow(ByVal row As PrintFormatObjectsRow)
                ' Removes the row outright, so no delete is left pending for a table adapter.
                Me.Rows.Remove(row)
            End Sub

            <DebuggerNonUserCode()> _
            Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
                ' The same schema shape as the other tables; only tableTypeName differs.
                Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
                Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
                Dim ds As PrintFormattingAccess = New PrintFormattingAccess()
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
                attribute2.FixedValue = "PrintFormatObjectsDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Return type
            End Function

            ''' <summary>
            ''' Takes the preset from the first row, so the table must hold the items of a single
            ''' preset, as the per-preset queries return them. An empty table throws here instead of
            ''' giving a preset ID.
            ''' </summary>
            Public ReadOnly Property PresetID() As Integer
                Get
                    ' Reads the current value of the first row, so a first row marked Deleted also
                    ' throws. Preset_ID cannot be DBNull, so CInt gets a number.
                    Return CInt(Rows(0)(Preset_IDColumn))
                End Get
            End Property
            ''' <summary>
            ''' Searches only within the preset of the first row, as PresetID gives it. It throws on
            ''' an empty table.
            ''' </summary>
            Public Function FindByNameGroupName(ByVal Name As String, ByVal GroupName As String) As PrintFormatObjectsRow
                ' Passes the keys on in the Preset_ID, Name, GroupName order that the primary key
                ' uses.
                Return FindByPreset_IDNameGroupName(PresetID, Name, GroupName)
            End Function

            ''' <summary>
            ''' Keeps each row's cached ForeColor, BackColor and Font in step with edits to the
            ''' columns they come from. This runs before the new value is stored, so the changed
            ''' part is read from the proposed value and the other font parts from the row's current
            ''' values. The ForeColor, BackColor and Font setters write through these columns, so
            ''' they refresh the caches here too. Changes to any other column leave the caches as
            ''' they are.
            ''' </summary>
            Private Sub DataTable_ColumnChanging(ByVal Sender As Object, ByVal E As System.Data.DataColumnChangeEventArgs) Handles MyBase.ColumnChanging
                Dim r As PrintFormatObjectsRow = DirectCast(E.Row, PrintFormatObjectsRow)
                With r
                    ' Cases are tested from the top and only the first true one runs, so a DBNull
                    ' value never reaches the conversions below.
                    Select Case True
                        Case TypeOf E.ProposedValue Is DBNull
                            ' A null part cannot be converted here, so the matching cache is
                            ' cleared and built again from the stored values on its next read.
                            If E.Column Is ForeColorStringColumn Then ._ForeColor = Nothing
                            If E.Column Is BackColorStringColumn Then ._BackColor = Nothing
                            If E.Column Is FontNameColumn OrElse E.Column Is FontSizeColumn OrElse E.Column Is FontStyleColumn Then ._Font = Nothing
                        Case E.Column Is ForeColorStringColumn
                            ' The same parse the ForeColor getter uses, so the cache holds what a
                            ' fresh read would give.
                            ._ForeColor = ColorConverterEx.ConvertFromString(CStr(E.ProposedValue))
                        Case E.Column Is BackColorStringColumn
                            ._BackColor = ColorConverterEx.ConvertFromString(CStr(E.ProposedValue))
                        ' Reading .FontSize or .FontStyle here throws StrongTypingException if
                        ' that column is DBNull. The exception leaves this handler, so the name
                        ' write does not complete.
                        Case E.Column Is FontNameColumn
                            ' Only the name comes from the proposed value. Size and style still
                            ' hold their stored values at this point.
                            ._Font = New Font(CStr(E.ProposedValue), CSng(.FontSize), CType(.FontStyle, FontStyle))
                        Case E.Column Is FontSizeColumn
                            ' The proposed Double is narrowed to Single. A size such as 8.25
                            ' passes through exactly; a value beyond Single precision is rounded.
                            ._Font = New Font(.FontName, CSng(E.ProposedValue), CType(.FontStyle, FontStyle))
                        Case E.Column Is FontStyleColumn
                            ' The proposed Integer becomes a FontStyle flag set. For example, 1 is
                            ' Bold, 2 is Italic, 3 is Bold Or Italic, 4 is Underline and 8 is
                            ' Strikeout.
                            ._Font = New Font(.FontName, CSng(.FontSize), CType(E.ProposedValue, FontStyle))
                    End Select
                End With
            End Sub

        End Class
#End Region

#Region "PrintFormatPresetsRow"
        <GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatPresetsRow
            Inherits DataRow

            ''' <summary>
            ''' The owning table, cast once when the row is built, so each accessor reaches its
            ''' column fields without another cast.
            ''' </summary>
            Private tablePrintFormatPresets As PrintFormatPresetsDataTable

            <DebuggerNonUserCode()> _
            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
                ' The row builder has already set Me.Table, and the table's NewRowFromBuilder
                ' creates these rows, so the cast succeeds.
                Me.tablePrintFormatPresets = CType(Me.Table, PrintFormatPresetsDataTable)
            End Sub

            <DebuggerNonUserCode()> _
            Public Property ID() As Integer
                Get
                    ' ID never holds DBNull, so this cast needs no null guard.
                    Return CType(Me(Me.tablePrintFormatPresets.IDColumn), Integer)
                End Get
                Set(ByVal value As Integer)
                    ' ID is a read-only column, so this setter works only on a row not yet added
                    ' to a table.
                    Me(Me.tablePrintFormatPresets.IDColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Name() As String
                Get
                    ' Name forbids DBNull, so this returns text for any row that is not deleted.
                    Return CType(Me(Me.tablePrintFormatPresets.NameColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatPresets.NameColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' The relation has no constraint, so items are found by matching Preset_ID even if
            ''' they were added before this preset.
            ''' </summary>
            <DebuggerNonUserCode()> _
            Public Function GetPrintFormatObjectsRows() As PrintFormatObjectsRow()
                ' Returns only the item rows already in this dataset, found through the relation.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("PrintFormatPresets_PrintFormatObjects")), PrintFormatObjectsRow())
            End Function

            ''' <summary>
            ''' Queries the database the first time it is called on this row and returns that same
            ''' table on every later call. A Static local in an instance method is kept per row, so
            ''' later database changes or a changed ID are never seen. GetPrintFormatObjectsRows
            ''' differs: it reads only the item rows already in this dataset.
            ''' </summary>
            Public Function PrintFormatObjects() As PrintFormatObjectsDataTable
                Static objects As PrintFormatObjectsDataTable = PrintFormatPresetsCollection.GetPrintFormatObjects(Me.ID)
                Return objects
            End Function

            ''' <summary>
            ''' Lists that call ToString show the preset name.
            ''' </summary>
            Public Overrides Function ToString() As String
                ' Lists get the preset's current name. A Deleted row throws here instead.
                Return Me.Name
            End Function
        End Class
#End Region

#Region "PrintFormatGroupsRow"
        <GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatGroupsRow
            Inherits DataRow

            Private tablePrintFormatGroups As PrintFormatGroupsDataTable

            <DebuggerNonUserCode()> _
            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
                ' The same cast as the presets row: the table creates only this row type.
                Me.tablePrintFormatGroups = CType(Me.Table, PrintFormatGroupsDataTable)
            End Sub

            <DebuggerNonUserCode()> _
            Public Property Name() As String
                Get
                    ' Name is the group key and the value that items store in GroupName. Changing
                    ' it leaves existing items holding the old name, because the relation has no
                    ' constraint to carry the change across.
                    Return CType(Me(Me.tablePrintFormatGroups.NameColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatGroups.NameColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property DisplayName() As String
                Get
                    ' DisplayName forbids DBNull, so this cast needs no guard.
                    Return CType(Me(Me.tablePrintFormatGroups.DisplayNameColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatGroups.DisplayNameColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Notes() As String
                Get
                    ' Notes allows DBNull, and reading it when null throws StrongTypingException.
                    ' Check IsNotesNull first.
                    Try
                        Return CType(Me(Me.tablePrintFormatGroups.NotesColumn), String)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'Notes' in table 'PrintFormatGroups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatGroups.NotesColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Sort() As Integer
                Get
                    ' Sort allows DBNull, and reading it when null throws. Check IsSortNull first.
                    Try
                        Return CType(Me(Me.tablePrintFormatGroups.SortColumn), Integer)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'Sort' in table 'PrintFormatGroups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    ' Any Integer is accepted; nothing here limits the range.
                    Me(Me.tablePrintFormatGroups.SortColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Function IsNotesNull() As Boolean
                ' Call this before reading Notes to avoid the exception.
                Return Me.IsNull(Me.tablePrintFormatGroups.NotesColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetNotesNull()
                ' Convert.DBNull is DBNull.Value. After this call, the Notes getter throws until a
                ' value is written again.
                Me(Me.tablePrintFormatGroups.NotesColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsSortNull() As Boolean
                ' Call this before reading Sort, for example when ordering groups.
                Return Me.IsNull(Me.tablePrintFormatGroups.SortColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetSortNull()
                ' After this call, the Sort getter throws until a value is written again.
                Me(Me.tablePrintFormatGroups.SortColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function GetPrintFormatObjectsRows() As PrintFormatObjectsRow()
                ' Returns only the items in this dataset whose GroupName equals this group's Name.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("PrintFormatGroups_PrintFormatObjects")), PrintFormatObjectsRow())
            End Function
        End Class
#End Region

#Region "PrintFormatObjectsRow"
        <GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatObjectsRow
            Inherits DataRow

            Private tablePrintFormatObjects As PrintFormatObjectsDataTable

            <DebuggerNonUserCode()> _
            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
                ' The same cast as the other row classes, relying on this table's
                ' NewRowFromBuilder.
                Me.tablePrintFormatObjects = CType(Me.Table, PrintFormatObjectsDataTable)
            End Sub

            <DebuggerNonUserCode()> _
            Public Property Preset_ID() As Integer
                Get
                    ' Never DBNull; a row added without a preset holds 0.
                    Return CType(Me(Me.tablePrintFormatObjects.Preset_IDColumn), Integer)
                End Get
                Set(ByVal value As Integer)
                    ' Preset_ID is a read-only column, so this setter works only on a row not yet
                    ' added to a table.
                    Me(Me.tablePrintFormatObjects.Preset_IDColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property GroupName() As String
                Get
                    ' Holds the group's Name. PrintFormatGroupsRow resolves it through the
                    ' relation.
                    Return CType(Me(Me.tablePrintFormatObjects.GroupNameColumn), String)
                End Get
                Set(ByVal value As String)
                    ' A name that no group has can be written, because the relation has no
                    ' constraint.
                    Me(Me.tablePrintFormatObjects.GroupNameColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Name() As String
                Get
                    ' Part of the composite key, so renaming an item can collide with another item
                    ' in the same preset and group.
                    Return CType(Me(Me.tablePrintFormatObjects.NameColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatObjects.NameColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property DisplayName() As String
                Get
                    ' This is the text ToString shows.
                    Return CType(Me(Me.tablePrintFormatObjects.DisplayNameColumn), String)
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatObjects.DisplayNameColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property FormatMask() As Short
                Get
                    ' Never DBNull, so no guard is needed. Combine bits before writing; for
                    ' example, Visibility Or Alignment is 5.
                    Return CType(Me(Me.tablePrintFormatObjects.FormatMaskColumn), Short)
                End Get
                Set(ByVal value As Short)
                    Me(Me.tablePrintFormatObjects.FormatMaskColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Visible() As Boolean
                Get
                    ' Visible defaults to True but may still hold DBNull, and reading it then
                    ' throws.
                    Try
                        Return CType(Me(Me.tablePrintFormatObjects.VisibleColumn), Boolean)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'Visible' in table 'PrintFormatObjects' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Boolean)
                    Me(Me.tablePrintFormatObjects.VisibleColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Text() As String
                Get
                    ' DBNull comes back as an empty string, so a null text and an empty text read
                    ' the same.
                    If Me.IsTextNull Then
                        Return String.Empty
                    Else
                        Return CType(Me(Me.tablePrintFormatObjects.TextColumn), String)
                    End If
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatObjects.TextColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property FontName() As String
                Get
                    ' DBNull comes back as an empty string, and that empty name is what Font is
                    ' then built from.
                    If Me.IsFontNameNull Then
                        Return String.Empty
                    Else
                        Return CType(Me(Me.tablePrintFormatObjects.FontNameColumn), String)
                    End If
                End Get
                Set(ByVal value As String)
                    ' Writing this goes through the column changing handler, which rebuilds the
                    ' cached Font with the new name.
                    Me(Me.tablePrintFormatObjects.FontNameColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property FontSize() As Double
                Get
                    ' FontSize allows DBNull, and reading a null here also makes building Font
                    ' throw.
                    Try
                        Return CType(Me(Me.tablePrintFormatObjects.FontSizeColumn), Double)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'FontSize' in table 'PrintFormatObjects' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Double)
                    ' Writing this goes through the column changing handler, which rebuilds the
                    ' cached Font with the new size.
                    Me(Me.tablePrintFormatObjects.FontSizeColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property FontStyle() As Integer
                Get
                    Try
                        ' The Integer form of FontStyle. The Font getter and the column changing
                        ' handler both convert it back to the enum.
                        Return CType(Me(Me.tablePrintFormatObjects.FontStyleColumn), Integer)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'FontStyle' in table 'PrintFormatObjects' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    ' Writing this rebuilds the cached Font with the new style through the column
                    ' changing handler.
                    Me(Me.tablePrintFormatObjects.FontStyleColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property ForeColorString() As String
                Get
                    ' DBNull comes back as an empty string before it is parsed as a colour.
                    If Me.IsForeColorStringNull Then
                        Return String.Empty
                    Else
                        Return CType(Me(Me.tablePrintFormatObjects.ForeColorStringColumn), String)
                    End If
                End Get
                Set(ByVal value As String)
                    ' Writing this refreshes the ForeColor cache through the column changing
                    ' handler.
                    Me(Me.tablePrintFormatObjects.ForeColorStringColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property BackColorString() As String
                Get
                    ' DBNull comes back as an empty string before it is parsed as a colour.
                    If Me.IsBackColorStringNull Then
                        Return String.Empty
                    Else
                        Return CType(Me(Me.tablePrintFormatObjects.BackColorStringColumn), String)
                    End If
                End Get
                Set(ByVal value As String)
                    ' Writing this refreshes the BackColor cache through the column changing
                    ' handler.
                    Me(Me.tablePrintFormatObjects.BackColorStringColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property PaddingAfter() As Double
                Get
                    Try
                        ' Unlike Text, the padding getters throw on DBNull instead of returning a
                        ' default.
                        Return CType(Me(Me.tablePrintFormatObjects.PaddingAfterColumn), Double)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'PaddingAfter' in table 'PrintFormatObjects' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Double)
                    Me(Me.tablePrintFormatObjects.PaddingAfterColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property PaddingBefore() As Double
                Get
                    Try
                        Return CType(Me(Me.tablePrintFormatObjects.PaddingBeforeColumn), Double)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'PaddingBefore' in table 'PrintFormatObjects' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Double)
                    Me(Me.tablePrintFormatObjects.PaddingBeforeColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Alignment() As Integer
                Get
                    Try
                        ' Stored as a plain Integer; no enum conversion happens here.
                        Return CType(Me(Me.tablePrintFormatObjects.AlignmentColumn), Integer)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'Alignment' in table 'PrintFormatObjects' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    Me(Me.tablePrintFormatObjects.AlignmentColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property Notes() As String
                Get
                    Try
                        ' Notes has no default, so a new item's Notes is DBNull and this getter
                        ' throws until a value is written. Check IsNotesNull first.
                        Return CType(Me(Me.tablePrintFormatObjects.NotesColumn), String)
                    Catch e As InvalidCastException
                        Throw New StrongTypingException("The value for column 'Notes' in table 'PrintFormatObjects' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tablePrintFormatObjects.NotesColumn) = value
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property PrintFormatPresetsRow() As PrintFormatPresetsRow
                Get
                    ' Returns Nothing when no preset in this dataset has the item's Preset_ID,
                    ' because the relation does not require one.
                    Return CType(Me.GetParentRow(Me.Table.ParentRelations("PrintFormatPresets_PrintFormatObjects")), PrintFormatPresetsRow)
                End Get
                Set(ByVal value As PrintFormatPresetsRow)
                    ' SetParentRow writes the parent's ID into Preset_ID. Like the Preset_ID
                    ' setter, it works only while the row is not yet in a table.
                    Me.SetParentRow(value, Me.Table.ParentRelations("PrintFormatPresets_PrintFormatObjects"))
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Property PrintFormatGroupsRow() As PrintFormatGroupsRow
                Get
                    ' Returns Nothing when no group of that name is loaded, as happens with the
                    ' empty default name.
                    Return CType(Me.GetParentRow(Me.Table.ParentRelations("PrintFormatGroups_PrintFormatObjects")), PrintFormatGroupsRow)
                End Get
                Set(ByVal value As PrintFormatGroupsRow)
                    ' Writes the group's Name into GroupName.
                    Me.SetParentRow(value, Me.Table.ParentRelations("PrintFormatGroups_PrintFormatObjects"))
                End Set
            End Property

            <DebuggerNonUserCode()> _
            Public Function IsVisibleNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.VisibleColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetVisibleNull()
                ' After this call, the Visible getter throws until a value is written again.
                Me(Me.tablePrintFormatObjects.VisibleColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsTextNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.TextColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetTextNull()
                ' After this call, Text reads as an empty string, so only IsTextNull tells a null
                ' text from an empty one.
                Me(Me.tablePrintFormatObjects.TextColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsFontNameNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.FontNameColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetFontNameNull()
                ' The column changing handler clears the cached Font for this write. The next Font
                ' read rebuilds it from an empty name.
                Me(Me.tablePrintFormatObjects.FontNameColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsFontSizeNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.FontSizeColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetFontSizeNull()
                ' The handler clears the Font cache. The next Font read throws
                ' StrongTypingException while the size stays null.
                Me(Me.tablePrintFormatObjects.FontSizeColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsFontStyleNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.FontStyleColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetFontStyleNull()
                ' The handler clears the Font cache. The next Font read throws while the style
                ' stays null.
                Me(Me.tablePrintFormatObjects.FontStyleColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsForeColorStringNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.ForeColorStringColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetForeColorStringNull()
                ' The handler clears the ForeColor cache. The next read parses an empty string.
                Me(Me.tablePrintFormatObjects.ForeColorStringColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsBackColorStringNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.BackColorStringColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetBackColorStringNull()
                ' The handler clears the BackColor cache. The next read parses an empty string.
                Me(Me.tablePrintFormatObjects.BackColorStringColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsPaddingAfterNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.PaddingAfterColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetPaddingAfterNull()
                ' After this call, the PaddingAfter getter throws until a value is written again.
                Me(Me.tablePrintFormatObjects.PaddingAfterColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsPaddingBeforeNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.PaddingBeforeColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetPaddingBeforeNull()
                Me(Me.tablePrintFormatObjects.PaddingBeforeColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsAlignmentNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.AlignmentColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetAlignmentNull()
                Me(Me.tablePrintFormatObjects.AlignmentColumn) = Convert.DBNull
            End Sub

            <DebuggerNonUserCode()> _
            Public Function IsNotesNull() As Boolean
                Return Me.IsNull(Me.tablePrintFormatObjects.NotesColumn)
            End Function

            <DebuggerNonUserCode()> _
            Public Sub SetNotesNull()
                ' After this call, the Notes getter throws until a value is written again.
                Me(Me.tablePrintFormatObjects.NotesColumn) = Convert.DBNull
            End Sub

            ''' <summary>
            ''' Friend so the table's column changing handler can replace the cached value. Nothing
            ''' means "not parsed yet".
            ''' </summary>
            Friend _ForeColor As Color?
            ''' <summary>
            ''' Reads come from the cache, so repeated reads do not parse the string again.
            ''' </summary>
            Public Property ForeColor() As Color
                Get
                    ' Parsed from ForeColorString on first read and kept until the column changing
                    ' handler replaces it.
                    If Not _ForeColor.HasValue Then
                        _ForeColor = ColorConverterEx.ConvertFromString(Me.ForeColorString)
                    End If
                    ' _ForeColor holds a value at this point, so this unwraps the Nullable.
                    Return CType(_ForeColor, Color)
                End Get
                Set(ByVal Value As Color)
                    ' Stores Color.Name, which is the colour's name for named colours and eight
                    ' hex digits of ARGB otherwise. Both fit the 32 character limit of the column.
                    ' The column changing handler then refreshes the cached colour from that
                    ' string.
                    Me.ForeColorString = Value.Name
                End Set
            End Property

            ''' <summary>
            ''' The BackColor cache. It is Nothing until first read and is cleared when
            ''' BackColorString is set to DBNull.
            ''' </summary>
            Friend _BackColor As Color?
            Public Property BackColor() As Color
                Get
                    ' Parsed from BackColorString on first read and kept until the column changing
                    ' handler replaces it.
                    If Not _BackColor.HasValue Then
                        _BackColor = ColorConverterEx.ConvertFromString(Me.BackColorString)
                    End If
                    ' _BackColor holds a value at this point, so this unwraps it.
                    Return CType(_BackColor, Color)
                End Get
                Set(ByVal Value As Color)
                    ' Stores Color.Name, as ForeColor does, and the handler refreshes the cache
                    ' from it.
                    Me.BackColorString = Value.Name
                End Set
            End Property

            ''' <summary>
            ''' Friend for the same reason as the colour caches. Nothing means "not built yet".
            ''' </summary>
            Friend _Font As Font
            Public Property Font() As Font
                Get
                    ' Built on first read from the stored name, size and style. The Double size is
                    ' narrowed to Single for the Font constructor.
                    If _Font Is Nothing Then
                        _Font = New Font(Me.FontName, CSng(Me.FontSize), CType(Me.FontStyle, FontStyle))
                    End If
                    ' Returns the cached object itself, so every reader shares one Font instance
                    ' until a font column changes.
                    Return _Font
                End Get
                Set(ByVal Value As Font)
                    ' The three parts are written one at a time. Each write passes through the
                    ' column changing handler, which builds a font from the new parts plus the
                    ' parts still stored, so the cache matches the given font only after the third
                    ' write. For example, setting Arial 12 Bold over Tahoma 8.25 Regular caches
                    ' Arial 8.25 Regular, then Arial 12 Regular, then Arial 12 Bold.
                    With Value
                        Me.FontName = .Name
                        ' Single widens to Double exactly, and converting back with CSng gives the
                        ' same size.
                        Me.FontSize = .Size
                        ' The FontStyle flags are stored as their Integer value; for example, Bold
                        ' Or Italic is stored as 3.
                        Me.FontStyle = .Style
                    End With
                End Set
            End Property

            ''' <summary>
            ''' Lists that call ToString show the display name, not the key name.
            ''' </summary>
            Public Overrides Function ToString() As String
                ' DisplayName is never DBNull, though it may be an empty string.
                Return Me.DisplayName
            End Function
        End Class
#End Region

#Region "Row Change Events"

        ''' <summary>
        ''' Event data for preset row changes: the row and the action taken on it.
        ''' </summary>
        <GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatPresetsRowChangeEvent
            Inherits EventArgs

            Private eventRow As PrintFormatPresetsRow

            Private eventAction As DataRowAction

            <DebuggerNonUserCode()> _
            Public Sub New(ByVal row As PrintFormatPresetsRow, ByVal action As DataRowAction)
                MyBase.New()
                ' Keeps the row and action exactly as the table's override passed them.
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            <DebuggerNonUserCode()> _
            Public ReadOnly Property Row() As PrintFormatPresetsRow
                Get
                    Return Me.eventRow
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property Action() As DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Event data for group row changes: the row and the action taken on it.
        ''' </summary>
        <GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatGroupsRowChangeEvent
            Inherits EventArgs

            Private eventRow As PrintFormatGroupsRow

            Private eventAction As DataRowAction

            <DebuggerNonUserCode()> _
            Public Sub New(ByVal row As PrintFormatGroupsRow, ByVal action As DataRowAction)
                MyBase.New()
                ' Keeps the group row and action for the typed handlers.
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            <DebuggerNonUserCode()> _
            Public ReadOnly Property Row() As PrintFormatGroupsRow
                Get
                    Return Me.eventRow
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property Action() As DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Event data for item row changes: the row and the action taken on it.
        ''' </summary>
        <GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
        Public Class PrintFormatObjectsRowChangeEvent
            Inherits EventArgs

            Private eventRow As PrintFormatObjectsRow

            Private eventAction As DataRowAction

            <DebuggerNonUserCode()> _
            Public Sub New(ByVal row As PrintFormatObjectsRow, ByVal action As DataRowAction)
                MyBase.New()
                ' Keeps the item row and action for the typed handlers.
                Me.eventRow = row
                Me.eventAction = action
            End Sub

            <DebuggerNonUserCode()> _
            Public ReadOnly Property Row() As PrintFormatObjectsRow
                Get
                    Return Me.eventRow
                End Get
            End Property

            <DebuggerNonUserCode()> _
            Public ReadOnly Property Action() As DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class

#End Region

#Region "Convenience Wrappers"

        ''' <summary>
        ''' Read from the database on first access and shared by all callers for the life of the
        ''' process. Later changes to the groups table are not picked up.
        ''' </summary>
        Public Shared ReadOnly Property PrintFormatGroupsReference() As PrintFormatGroupsDataTable
            Get
                Static groupsReference As PrintFormatGroupsDataTable
                ' Nothing only until the first load succeeds; the check runs on every read.
                If groupsReference Is Nothing Then
                    ' The adapter is a local, used only for this one load.
                    Dim pgta As New PrintFormattingAccessTableAdapters.PrintFormatGroupsTableAdapter
                    ' If GetData throws, the Static stays Nothing and the next read queries the
                    ' database again.
                    groupsReference = pgta.GetData
                End If
                Return groupsReference
            End Get
        End Property
#End Region

    End Class

End Namespace
