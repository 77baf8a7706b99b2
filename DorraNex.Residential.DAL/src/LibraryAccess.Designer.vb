Option Strict Off
Option Explicit On

Imports BriroZo.DAL.VirtualColumns
Imports DorraNex.Common.LibraryPicker

<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("LibraryAccess"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class LibraryAccess
    Inherits Global.System.Data.DataSet

    Private tableLibraries As LibrariesDataTable

    Private tableLibrarySections As LibrarySectionsDataTable

    Private tableLibraryCategories As LibraryCategoriesDataTable

    Private tableLibraryComponents As LibraryComponentsDataTable

    Private tableLibraryNarratives As LibraryNarrativesDataTable

    Private tableLibraryNarrativePictures As LibraryNarrativePicturesDataTable

    Private tableLibraryNarrativePictureThumbnails As LibraryNarrativePictureThumbnailsDataTable

    Private tableLibraryItemBranch As LibraryItemBranchDataTable

    Private tableSelectedNarratives As SelectedNarrativesDataTable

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
            If (Not (ds.Tables("Libraries")) Is Nothing) Then
                MyBase.Tables.Add(New LibrariesDataTable(ds.Tables("Libraries")))
            End If
            If (Not (ds.Tables("LibrarySections")) Is Nothing) Then
                MyBase.Tables.Add(New LibrarySectionsDataTable(ds.Tables("LibrarySections")))
            End If
            If (Not (ds.Tables("LibraryCategories")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryCategoriesDataTable(ds.Tables("LibraryCategories")))
            End If
            If (Not (ds.Tables("LibraryComponents")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryComponentsDataTable(ds.Tables("LibraryComponents")))
            End If
            If (Not (ds.Tables("LibraryNarratives")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryNarrativesDataTable(ds.Tables("LibraryNarratives")))
            End If
            If (Not (ds.Tables("LibraryNarrativePictures")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryNarrativePicturesDataTable(ds.Tables("LibraryNarrativePictures")))
            End If
            If (Not (ds.Tables("LibraryNarrativePictureThumbnails")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryNarrativePictureThumbnailsDataTable(ds.Tables("LibraryNarrativePictureThumbnails")))
            End If
            If (Not (ds.Tables("LibraryItemBranch")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryItemBranchDataTable(ds.Tables("LibraryItemBranch")))
            End If
            If (Not (ds.Tables("SelectedNarratives")) Is Nothing) Then
                MyBase.Tables.Add(New SelectedNarrativesDataTable(ds.Tables("SelectedNarratives")))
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

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Libraries() As LibrariesDataTable
        Get
            Return Me.tableLibraries
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LibrarySections() As LibrarySectionsDataTable
        Get
            Return Me.tableLibrarySections
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LibraryCategories() As LibraryCategoriesDataTable
        Get
            Return Me.tableLibraryCategories
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LibraryComponents() As LibraryComponentsDataTable
        Get
            Return Me.tableLibraryComponents
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LibraryNarratives() As LibraryNarrativesDataTable
        Get
            Return Me.tableLibraryNarratives
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LibraryNarrativePictures() As LibraryNarrativePicturesDataTable
        Get
            Return Me.tableLibraryNarrativePictures
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LibraryNarrativePictureThumbnails() As LibraryNarrativePictureThumbnailsDataTable
        Get
            Return Me.tableLibraryNarrativePictureThumbnails
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property LibraryItemBranch() As LibraryItemBranchDataTable
        Get
            Return Me.tableLibraryItemBranch
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.Browsable(False)> _
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property SelectedNarratives() As SelectedNarrativesDataTable
        Get
            Return Me.tableSelectedNarratives
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.BrowsableAttribute(True)> _
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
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
        Dim cln As LibraryAccess = CType(MyBase.Clone, LibraryAccess)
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
            If (Not (ds.Tables("Libraries")) Is Nothing) Then
                MyBase.Tables.Add(New LibrariesDataTable(ds.Tables("Libraries")))
            End If
            If (Not (ds.Tables("LibrarySections")) Is Nothing) Then
                MyBase.Tables.Add(New LibrarySectionsDataTable(ds.Tables("LibrarySections")))
            End If
            If (Not (ds.Tables("LibraryCategories")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryCategoriesDataTable(ds.Tables("LibraryCategories")))
            End If
            If (Not (ds.Tables("LibraryComponents")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryComponentsDataTable(ds.Tables("LibraryComponents")))
            End If
            If (Not (ds.Tables("LibraryNarratives")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryNarrativesDataTable(ds.Tables("LibraryNarratives")))
            End If
            If (Not (ds.Tables("LibraryNarrativePictures")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryNarrativePicturesDataTable(ds.Tables("LibraryNarrativePictures")))
            End If
            If (Not (ds.Tables("LibraryNarrativePictureThumbnails")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryNarrativePictureThumbnailsDataTable(ds.Tables("LibraryNarrativePictureThumbnails")))
            End If
            If (Not (ds.Tables("LibraryItemBranch")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryItemBranchDataTable(ds.Tables("LibraryItemBranch")))
            End If
            If (Not (ds.Tables("SelectedNarratives")) Is Nothing) Then
                MyBase.Tables.Add(New SelectedNarrativesDataTable(ds.Tables("SelectedNarratives")))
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
        Me.tableLibraries = CType(MyBase.Tables("Libraries"), LibrariesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibraries) Is Nothing) Then
                Me.tableLibraries.InitVars()
            End If
        End If
        Me.tableLibrarySections = CType(MyBase.Tables("LibrarySections"), LibrarySectionsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibrarySections) Is Nothing) Then
                Me.tableLibrarySections.InitVars()
            End If
        End If
        Me.tableLibraryCategories = CType(MyBase.Tables("LibraryCategories"), LibraryCategoriesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibraryCategories) Is Nothing) Then
                Me.tableLibraryCategories.InitVars()
            End If
        End If
        Me.tableLibraryComponents = CType(MyBase.Tables("LibraryComponents"), LibraryComponentsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibraryComponents) Is Nothing) Then
                Me.tableLibraryComponents.InitVars()
            End If
        End If
        Me.tableLibraryNarratives = CType(MyBase.Tables("LibraryNarratives"), LibraryNarrativesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibraryNarratives) Is Nothing) Then
                Me.tableLibraryNarratives.InitVars()
            End If
        End If
        Me.tableLibraryNarrativePictures = CType(MyBase.Tables("LibraryNarrativePictures"), LibraryNarrativePicturesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibraryNarrativePictures) Is Nothing) Then
                Me.tableLibraryNarrativePictures.InitVars()
            End If
        End If
        Me.tableLibraryNarrativePictureThumbnails = CType(MyBase.Tables("LibraryNarrativePictureThumbnails"), LibraryNarrativePictureThumbnailsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibraryNarrativePictureThumbnails) Is Nothing) Then
                Me.tableLibraryNarrativePictureThumbnails.InitVars()
            End If
        End If
        Me.tableLibraryItemBranch = CType(MyBase.Tables("LibraryItemBranch"), LibraryItemBranchDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLibraryItemBranch) Is Nothing) Then
                Me.tableLibraryItemBranch.InitVars()
            End If
        End If
        Me.tableSelectedNarratives = CType(MyBase.Tables("SelectedNarratives"), SelectedNarrativesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSelectedNarratives) Is Nothing) Then
                Me.tableSelectedNarratives.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "LibraryAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/IVRDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableLibraries = New LibrariesDataTable()
        MyBase.Tables.Add(Me.tableLibraries)
        Me.tableLibrarySections = New LibrarySectionsDataTable()
        MyBase.Tables.Add(Me.tableLibrarySections)
        Me.tableLibraryCategories = New LibraryCategoriesDataTable()
        MyBase.Tables.Add(Me.tableLibraryCategories)
        Me.tableLibraryComponents = New LibraryComponentsDataTable()
        MyBase.Tables.Add(Me.tableLibraryComponents)
        Me.tableLibraryNarratives = New LibraryNarrativesDataTable()
        MyBase.Tables.Add(Me.tableLibraryNarratives)
        Me.tableLibraryNarrativePictures = New LibraryNarrativePicturesDataTable()
        MyBase.Tables.Add(Me.tableLibraryNarrativePictures)
        Me.tableLibraryNarrativePictureThumbnails = New LibraryNarrativePictureThumbnailsDataTable()
        MyBase.Tables.Add(Me.tableLibraryNarrativePictureThumbnails)
        Me.tableLibraryItemBranch = New LibraryItemBranchDataTable()
        MyBase.Tables.Add(Me.tableLibraryItemBranch)
        Me.tableSelectedNarratives = New SelectedNarrativesDataTable()
        MyBase.Tables.Add(Me.tableSelectedNarratives)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibraries() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibrarySections() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibraryCategories() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibraryComponents() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibraryNarratives() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibraryNarrativePictures() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibraryNarrativePictureThumbnails() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLibraryItemBranch() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeSelectedNarratives() As Boolean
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
        Dim ds As LibraryAccess = New LibraryAccess()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class LibrariesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnID As Global.System.Data.DataColumn

        Private columnName As Global.System.Data.DataColumn

        Private columnSort As Global.System.Data.DataColumn

        Private columnPrintOptionsXML As Global.System.Data.DataColumn

        Private columnVirtualColumnsXML As Global.System.Data.DataColumn

        Private columnSourceLibraryID As Global.System.Data.DataColumn

        Private columnNotes As Global.System.Data.DataColumn

        Protected VirtualColumnManager As Global.BriroZo.DAL.VirtualColumns.VirtualColumnManager

        Public Event LibrariesRowChanging As LibrariesRowChangeEventHandler

        Public Event LibrariesRowChanged As LibrariesRowChangeEventHandler

        Public Event LibrariesRowDeleting As LibrariesRowChangeEventHandler

        Public Event LibrariesRowDeleted As LibrariesRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Libraries"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

    End Class

End Class
