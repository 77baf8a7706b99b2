'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TransportLibraryDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class TransportLibraryDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableVersion As VersionDataTable
    
    Private tableLibraries As LibrariesDataTable
    
    Private tableLibrarySections As LibrarySectionsDataTable
    
    Private tableLibraryCategories As LibraryCategoriesDataTable
    
    Private tableLibraryComponents As LibraryComponentsDataTable
    
    Private tableLibraryNarratives As LibraryNarrativesDataTable
    
    Private tableLibraryNarrativePictures As LibraryNarrativePicturesDataTable
    
    Private tableLibraryDocuments As LibraryDocumentsDataTable
    
    Private tableLibraryGeneralComments As LibraryGeneralCommentsDataTable
    
    Private relationFK_Libraries_LibrarySections As Global.System.Data.DataRelation
    
    Private relationFK_LibrarySections_LibraryCategories As Global.System.Data.DataRelation
    
    Private relationFK_LibraryCategories_LibraryComponents As Global.System.Data.DataRelation
    
    Private relationFK_LibraryComponents_LibraryNarratives As Global.System.Data.DataRelation
    
    Private relationFK_LibraryNarratives_LibraryNarrativePictures As Global.System.Data.DataRelation
    
    Private relationFK_Libraries_LibraryDocuments As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Version")) Is Nothing) Then
                MyBase.Tables.Add(New VersionDataTable(ds.Tables("Version")))
            End If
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
            If (Not (ds.Tables("LibraryDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryDocumentsDataTable(ds.Tables("LibraryDocuments")))
            End If
            If (Not (ds.Tables("LibraryGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryGeneralCommentsDataTable(ds.Tables("LibraryGeneralComments")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Version() As VersionDataTable
        Get
            Return Me.tableVersion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Libraries() As LibrariesDataTable
        Get
            Return Me.tableLibraries
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibrarySections() As LibrarySectionsDataTable
        Get
            Return Me.tableLibrarySections
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibraryCategories() As LibraryCategoriesDataTable
        Get
            Return Me.tableLibraryCategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibraryComponents() As LibraryComponentsDataTable
        Get
            Return Me.tableLibraryComponents
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibraryNarratives() As LibraryNarrativesDataTable
        Get
            Return Me.tableLibraryNarratives
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibraryNarrativePictures() As LibraryNarrativePicturesDataTable
        Get
            Return Me.tableLibraryNarrativePictures
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibraryDocuments() As LibraryDocumentsDataTable
        Get
            Return Me.tableLibraryDocuments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LibraryGeneralComments() As LibraryGeneralCommentsDataTable
        Get
            Return Me.tableLibraryGeneralComments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As TransportLibraryDataSet = CType(MyBase.Clone,TransportLibraryDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Version")) Is Nothing) Then
                MyBase.Tables.Add(New VersionDataTable(ds.Tables("Version")))
            End If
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
            If (Not (ds.Tables("LibraryDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryDocumentsDataTable(ds.Tables("LibraryDocuments")))
            End If
            If (Not (ds.Tables("LibraryGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New LibraryGeneralCommentsDataTable(ds.Tables("LibraryGeneralComments")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableVersion = CType(MyBase.Tables("Version"),VersionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVersion) Is Nothing) Then
                Me.tableVersion.InitVars
            End If
        End If
        Me.tableLibraries = CType(MyBase.Tables("Libraries"),LibrariesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraries) Is Nothing) Then
                Me.tableLibraries.InitVars
            End If
        End If
        Me.tableLibrarySections = CType(MyBase.Tables("LibrarySections"),LibrarySectionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibrarySections) Is Nothing) Then
                Me.tableLibrarySections.InitVars
            End If
        End If
        Me.tableLibraryCategories = CType(MyBase.Tables("LibraryCategories"),LibraryCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryCategories) Is Nothing) Then
                Me.tableLibraryCategories.InitVars
            End If
        End If
        Me.tableLibraryComponents = CType(MyBase.Tables("LibraryComponents"),LibraryComponentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryComponents) Is Nothing) Then
                Me.tableLibraryComponents.InitVars
            End If
        End If
        Me.tableLibraryNarratives = CType(MyBase.Tables("LibraryNarratives"),LibraryNarrativesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryNarratives) Is Nothing) Then
                Me.tableLibraryNarratives.InitVars
            End If
        End If
        Me.tableLibraryNarrativePictures = CType(MyBase.Tables("LibraryNarrativePictures"),LibraryNarrativePicturesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryNarrativePictures) Is Nothing) Then
                Me.tableLibraryNarrativePictures.InitVars
            End If
        End If
        Me.tableLibraryDocuments = CType(MyBase.Tables("LibraryDocuments"),LibraryDocumentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryDocuments) Is Nothing) Then
                Me.tableLibraryDocuments.InitVars
            End If
        End If
        Me.tableLibraryGeneralComments = CType(MyBase.Tables("LibraryGeneralComments"),LibraryGeneralCommentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLibraryGeneralComments) Is Nothing) Then
                Me.tableLibraryGeneralComments.InitVars
            End If
        End If
        Me.relationFK_Libraries_LibrarySections = Me.Relations("FK_Libraries_LibrarySections")
        Me.relationFK_LibrarySections_LibraryCategories = Me.Relations("FK_LibrarySections_LibraryCategories")
        Me.relationFK_LibraryCategories_LibraryComponents = Me.Relations("FK_LibraryCategories_LibraryComponents")
        Me.relationFK_LibraryComponents_LibraryNarratives = Me.Relations("FK_LibraryComponents_LibraryNarratives")
        Me.relationFK_LibraryNarratives_LibraryNarrativePictures = Me.Relations("FK_LibraryNarratives_LibraryNarrativePictures")
        Me.relationFK_Libraries_LibraryDocuments = Me.Relations("FK_Libraries_LibraryDocuments")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "TransportLibraryDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TransportLibraryDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableVersion = New VersionDataTable()
        MyBase.Tables.Add(Me.tableVersion)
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
        Me.tableLibraryDocuments = New LibraryDocumentsDataTable()
        MyBase.Tables.Add(Me.tableLibraryDocuments)
        Me.tableLibraryGeneralComments = New LibraryGeneralCommentsDataTable()
        MyBase.Tables.Add(Me.tableLibraryGeneralComments)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Libraries_LibrarySections", New Global.System.Data.DataColumn() {Me.tableLibraries.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibrarySections.Parent_IDColumn})
        Me.tableLibrarySections.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_LibrarySections_LibraryCategories", New Global.System.Data.DataColumn() {Me.tableLibrarySections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryCategories.Parent_IDColumn})
        Me.tableLibraryCategories.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_LibraryCategories_LibraryComponents", New Global.System.Data.DataColumn() {Me.tableLibraryCategories.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryComponents.Parent_IDColumn})
        Me.tableLibraryComponents.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_LibraryComponents_LibraryNarratives", New Global.System.Data.DataColumn() {Me.tableLibraryComponents.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryNarratives.Parent_IDColumn})
        Me.tableLibraryNarratives.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_LibraryNarratives_LibraryNarrativePictures", New Global.System.Data.DataColumn() {Me.tableLibraryNarratives.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryNarrativePictures.Parent_IDColumn})
        Me.tableLibraryNarrativePictures.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Libraries_LibraryDocuments", New Global.System.Data.DataColumn() {Me.tableLibraries.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryDocuments.Parent_IDColumn})
        Me.tableLibraryDocuments.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Libraries_LibraryGeneralComments", New Global.System.Data.DataColumn() {Me.tableLibraries.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryGeneralComments.Parent_IDColumn})
        Me.tableLibraryGeneralComments.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_Libraries_LibrarySections = New Global.System.Data.DataRelation("FK_Libraries_LibrarySections", New Global.System.Data.DataColumn() {Me.tableLibraries.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibrarySections.Parent_IDColumn}, false)
        Me.Relations.Add(Me.relationFK_Libraries_LibrarySections)
        Me.relationFK_LibrarySections_LibraryCategories = New Global.System.Data.DataRelation("FK_LibrarySections_LibraryCategories", New Global.System.Data.DataColumn() {Me.tableLibrarySections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryCategories.Parent_IDColumn}, false)
        Me.Relations.Add(Me.relationFK_LibrarySections_LibraryCategories)
        Me.relationFK_LibraryCategories_LibraryComponents = New Global.System.Data.DataRelation("FK_LibraryCategories_LibraryComponents", New Global.System.Data.DataColumn() {Me.tableLibraryCategories.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryComponents.Parent_IDColumn}, false)
        Me.Relations.Add(Me.relationFK_LibraryCategories_LibraryComponents)
        Me.relationFK_LibraryComponents_LibraryNarratives = New Global.System.Data.DataRelation("FK_LibraryComponents_LibraryNarratives", New Global.System.Data.DataColumn() {Me.tableLibraryComponents.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryNarratives.Parent_IDColumn}, false)
        Me.Relations.Add(Me.relationFK_LibraryComponents_LibraryNarratives)
        Me.relationFK_LibraryNarratives_LibraryNarrativePictures = New Global.System.Data.DataRelation("FK_LibraryNarratives_LibraryNarrativePictures", New Global.System.Data.DataColumn() {Me.tableLibraryNarratives.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryNarrativePictures.Parent_IDColumn}, false)
        Me.Relations.Add(Me.relationFK_LibraryNarratives_LibraryNarrativePictures)
        Me.relationFK_Libraries_LibraryDocuments = New Global.System.Data.DataRelation("FK_Libraries_LibraryDocuments", New Global.System.Data.DataColumn() {Me.tableLibraries.IDColumn}, New Global.System.Data.DataColumn() {Me.tableLibraryDocuments.Parent_IDColumn}, false)
        Me.Relations.Add(Me.relationFK_Libraries_LibraryDocuments)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeVersion() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraries() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibrarySections() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryCategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryComponents() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryNarratives() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryNarrativePictures() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryDocuments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLibraryGeneralComments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As TransportLibraryDataSet = New TransportLibraryDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class VersionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnVirtualColumnsXML As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Version"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VirtualColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVirtualColumnsXML
            End Get
        End Property
        
        Public Event VersionRowChanging As VersionRowChangeEventHandler
        
        Public Event VersionRowChanged As VersionRowChangeEventHandler
        
        Public Event VersionRowDeleting As VersionRowChangeEventHandler
        
        Public Event VersionRowDeleted As VersionRowChangeEventHandler
        
    End Class
    
End Class
