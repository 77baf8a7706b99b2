Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Namespace DAL
<System.Serializable(), _
 System.Xml.Serialization.XmlRootAttribute("NarrativeTypeAccess"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 System.ComponentModel.Design.HelpKeyword("vs.data.DataSet"), _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class NarrativeTypeAccess
    Inherits DataSet

    Private tableNarrativeTypes As NarrativeTypesDataTable

    Private _schemaSerializationMode As SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("NarrativeTypes")) Is Nothing) Then
                MyBase.Tables.Add(New NarrativeTypesDataTable(ds.Tables("NarrativeTypes")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property NarrativeTypes() As NarrativeTypesDataTable
        Get
            Return Me.tableNarrativeTypes
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.BrowsableAttribute(True), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property


    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property


    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As DataSet
        Dim cln As NarrativeTypeAccess = CType(MyBase.Clone, NarrativeTypeAccess)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As DataSet = New DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("NarrativeTypes")) Is Nothing) Then
                MyBase.Tables.Add(New NarrativeTypesDataTable(ds.Tables("NarrativeTypes")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableNarrativeTypes = CType(MyBase.Tables("NarrativeTypes"), NarrativeTypesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableNarrativeTypes) Is Nothing) Then
                Me.tableNarrativeTypes.InitVars()
            End If
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "NarrativeTypeAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/NarrativeTypeAccess.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
        Me.tableNarrativeTypes = New NarrativeTypesDataTable
        MyBase.Tables.Add(Me.tableNarrativeTypes)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeNarrativeTypes() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As NarrativeTypeAccess = New NarrativeTypeAccess
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream
            Try
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                While schemas.MoveNext
                    schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                End While
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub NarrativeTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As NarrativeTypesRowChangeEvent)

    <System.Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class NarrativeTypesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnID As DataColumn

        Private columnName As DataColumn

        Private columnColorString As DataColumn

        Private columnSort As DataColumn

        Private columnIncludeInSummary As DataColumn

        Private columnOverrideNarrativeColor As DataColumn

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "NarrativeTypes"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As DataTable)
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

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NameColumn() As DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ColorStringColumn() As DataColumn
            Get
                Return Me.columnColorString
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SortColumn() As DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IncludeInSummaryColumn() As DataColumn
            Get
                Return Me.columnIncludeInSummary
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OverrideNarrativeColorColumn() As DataColumn
            Get
                Return Me.columnOverrideNarrativeColor
            End Get
        End Property


        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As NarrativeTypesRow
            Get
                Return CType(Me.Rows(index), NarrativeTypesRow)
            End Get
        End Property

        Public Event NarrativeTypesRowChanging As NarrativeTypesRowChangeEventHandler

        Public Event NarrativeTypesRowChanged As NarrativeTypesRowChangeEventHandler

        Public Event NarrativeTypesRowDeleting As NarrativeTypesRowChangeEventHandler

        Public Event NarrativeTypesRowDeleted As NarrativeTypesRowChangeEventHandler

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddNarrativeTypesRow(ByVal row As NarrativeTypesRow)
            Me.Rows.Add(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddNarrativeTypesRow(ByVal Name As String, ByVal ColorString As String, ByVal Sort As Integer, ByVal IncludeInSummary As Boolean, ByVal OverrideNarrativeColor As Boolean) As NarrativeTypesRow
            Dim rowNarrativeTypesRow As NarrativeTypesRow = CType(Me.NewRow, NarrativeTypesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, ColorString, Sort, IncludeInSummary, OverrideNarrativeColor}
            rowNarrativeTypesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNarrativeTypesRow)
            Return rowNarrativeTypesRow
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByID(ByVal ID As Integer) As NarrativeTypesRow
            Return CType(Me.Rows.Find(New Object() {ID}), NarrativeTypesRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements _
                System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As DataTable
            Dim cln As NarrativeTypesDataTable = CType(MyBase.Clone, NarrativeTypesDataTable)
            cln.InitVars()
            Return cln
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New NarrativeTypesDataTable
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnColorString = MyBase.Columns("ColorString")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnIncludeInSummary = MyBase.Columns("IncludeInSummary")
            Me.columnOverrideNarrativeColor = MyBase.Columns("OverrideNarrativeColor")
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnID = New DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New DataColumn("Name", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnColorString = New DataColumn("ColorString", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorString)
            Me.columnSort = New DataColumn("Sort", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnIncludeInSummary = New DataColumn("IncludeInSummary", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeInSummary)
            Me.columnOverrideNarrativeColor = New DataColumn("OverrideNarrativeColor", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverrideNarrativeColor)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, True))
            Me.Constraints.Add(New UniqueConstraint("Constraint2", New DataColumn() {Me.columnName}, False))
            Me.columnID.AutoIncrement = True
            Me.columnID.AllowDBNull = False
            Me.columnID.ReadOnly = True
            Me.columnID.Unique = True
            Me.columnName.AllowDBNull = False
            Me.columnName.Unique = True
            Me.columnName.DefaultValue = ""
            Me.columnName.MaxLength = 64
            Me.columnColorString.AllowDBNull = False
            Me.columnColorString.DefaultValue = "FF000000"
            Me.columnColorString.MaxLength = 32
            Me.columnSort.AllowDBNull = False
            Me.columnSort.DefaultValue = -1
            Me.columnIncludeInSummary.AllowDBNull = False
            Me.columnIncludeInSummary.DefaultValue = False
            Me.columnOverrideNarrativeColor.AllowDBNull = False
            Me.columnOverrideNarrativeColor.DefaultValue = False
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewNarrativeTypesRow() As NarrativeTypesRow
            Return CType(Me.NewRow, NarrativeTypesRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New NarrativeTypesRow(builder)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(NarrativeTypesRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NarrativeTypesRowChangedEvent) Is Nothing) Then
                RaiseEvent NarrativeTypesRowChanged(Me, New NarrativeTypesRowChangeEvent(CType(e.Row, NarrativeTypesRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NarrativeTypesRowChangingEvent) Is Nothing) Then
                RaiseEvent NarrativeTypesRowChanging(Me, New NarrativeTypesRowChangeEvent(CType(e.Row, NarrativeTypesRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NarrativeTypesRowDeletedEvent) Is Nothing) Then
                RaiseEvent NarrativeTypesRowDeleted(Me, New NarrativeTypesRowChangeEvent(CType(e.Row, NarrativeTypesRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NarrativeTypesRowDeletingEvent) Is Nothing) Then
                RaiseEvent NarrativeTypesRowDeleting(Me, New NarrativeTypesRowChangeEvent(CType(e.Row, NarrativeTypesRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveNarrativeTypesRow(ByVal row As NarrativeTypesRow)
            Me.Rows.Remove(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            Dim ds As NarrativeTypeAccess = New NarrativeTypeAccess
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "NarrativeTypesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    End While
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function

#Region " ** additions to the dataset class ** "

        Public Class NarrativeTypeRowEventArgs
            Inherits EventArgs
            Public ReadOnly Row As NarrativeTypesRow
            Sub New(ByVal Row As NarrativeTypesRow)
                Me.Row = Row
            End Sub
        End Class

        Public Event NarrativeTypeColorChanged(ByVal sender As Object, ByVal e As NarrativeTypeRowEventArgs)

        Protected Sub OnNarrativeTypeColorChanged(ByVal e As NarrativeTypeRowEventArgs)
            RaiseEvent NarrativeTypeColorChanged(Me, e)
        End Sub

        Protected Sub OnNarrativeTypeColorChanged(ByVal Row As NarrativeTypesRow)
            Dim ntre As NarrativeTypeRowEventArgs = New NarrativeTypeRowEventArgs(Row)
            OnNarrativeTypeColorChanged(ntre)
        End Sub

        <System.Diagnostics.DebuggerHidden()> _
        Private Sub ColumnChangingHandler(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles Me.ColumnChanging
            Dim Row As NarrativeTypesRow = CType(e.Row, NarrativeTypesRow)
            If (e.Column Is Me.ColorStringColumn) Then
                Row.UpdateColorMember(CType(e.ProposedValue, String))
                OnNarrativeTypeColorChanged(CType(e.Row, NarrativeTypesRow))
            End If
        End Sub


        Overloads Function AddNarrativeTypesRow(ByVal Name As String, ByVal Color As System.Drawing.Color, ByVal Sort As Integer) As Object
            Return AddNarrativeTypesRow(Name, Color.Name, Sort, False, False)

        End Function
        Overloads Function AddNarrativeTypesRow(ByVal Name As String, ByVal Color As System.Drawing.Color, ByVal IncludeInSummary As Boolean, ByVal OverrideNarrativeColor As Boolean) As Object
            Return AddNarrativeTypesRow(Name, Color.Name, GetNewSort(), IncludeInSummary, OverrideNarrativeColor)
        End Function
        Overloads Function AddNarrativeTypesRow(ByVal Name As String, ByVal Color As System.Drawing.Color) As Object
            Return AddNarrativeTypesRow(Name, Color, GetNewSort())
        End Function
        Overloads Function AddNarrativeTypesRow(ByVal Name As String, ByVal ColorString As String) As Object
            Return AddNarrativeTypesRow(Name, ColorString, GetNewSort(), False, False)
        End Function


        Public Function FindRowByName(ByVal Name As String) As NarrativeTypesRow
            Return CType(BriroZo.Utils.Data.FindRowByUniqueCol(Me.NameColumn, Name), NarrativeTypesRow)
        End Function

        Public Function FindColorByName(ByVal Name As String) As System.Drawing.Color
            Return FindColorByName(Name, System.Drawing.Color.Empty)
        End Function
        Public Function FindColorByName(ByVal Name As String, ByVal NotFoundColor As System.Drawing.Color) As System.Drawing.Color
            Dim NarrativeTypeRow As NarrativeTypesRow = FindRowByName(Name)
            If ((NarrativeTypeRow Is Nothing) OrElse (NarrativeTypeRow.RowState = DataRowState.Deleted)) Then
                Return NotFoundColor
            Else
                Return NarrativeTypeRow.Color()
            End If
        End Function

        Public Function GetNewSort() As Integer
            Dim MaxSort As Integer = 0
            For Each ThisRow As NarrativeTypesRow In Me.Rows
                If ThisRow.RowState <> DataRowState.Deleted Then MaxSort = Math.Max(MaxSort, ThisRow.Sort)
            Next
            Return (MaxSort + 1)
        End Function

        Public Overrides Sub EndInit()
            'sortorder in the narrativetypes table is DIFFERENT from the entry order.
            'so the first DEFAULT entry in the table by id is not in the dropdown box
            'really strange... to override default sort we must... override default sort
            MyBase.EndInit()
            Me.DefaultView.Sort = "[Sort] Asc"
        End Sub


#End Region

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class NarrativeTypesRow
        Inherits DataRow

        Private tableNarrativeTypes As NarrativeTypesDataTable

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableNarrativeTypes = CType(Me.Table, NarrativeTypesDataTable)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableNarrativeTypes.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNarrativeTypes.IDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableNarrativeTypes.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNarrativeTypes.NameColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ColorString() As String
            Get
                Return CType(Me(Me.tableNarrativeTypes.ColorStringColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableNarrativeTypes.ColorStringColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableNarrativeTypes.SortColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNarrativeTypes.SortColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IncludeInSummary() As Boolean
            Get
                Return CType(Me(Me.tableNarrativeTypes.IncludeInSummaryColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNarrativeTypes.IncludeInSummaryColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OverrideNarrativeColor() As Boolean
            Get
                Return CType(Me(Me.tableNarrativeTypes.OverrideNarrativeColorColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableNarrativeTypes.OverrideNarrativeColorColumn) = value
            End Set
        End Property

#Region " ** Custom Methods Go Here"

        Friend _Color As System.Nullable(Of System.Drawing.Color)
        Public Overloads Property Color() As System.Drawing.Color
            Get
                If Not _Color.HasValue Then UpdateColorMember(Me.ColorString)
                Return _Color.Value
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me.ColorString = value.Name
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Name
        End Function

        <System.Diagnostics.DebuggerHidden()> _
        Friend Sub UpdateColorMember(ByVal ColorString As String)
            _Color = BriroZo.Converters.ColorConverterEx.ConvertFromString(ColorString)
        End Sub


#End Region

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class NarrativeTypesRowChangeEvent
        Inherits EventArgs

        Private eventRow As NarrativeTypesRow

        Private eventAction As DataRowAction

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As NarrativeTypesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As NarrativeTypesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class NarrativeTypesCollection
        Inherits DorraNex.Common.DAL.Collections.IVTypedRootCollection(Of NarrativeTypesDataTable, NarrativeTypesRow, DorraNex.Common.DAL.NarrativeTypeAccessTableAdapters.NarrativeTypesTableAdapter)
        Public Sub New()
            MyBase.New("Narrative Type", "Narrative Types", "Narrative Type's", "NarrativeType")
        End Sub
        Public Sub New(ByVal AutoLoad As Boolean)
            Me.New()
            If AutoLoad Then Me.Load(False)
        End Sub
    End Class

End Class
End Namespace
