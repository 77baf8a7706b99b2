'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("TransportInspectionDataSet"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class TransportInspectionDataSet
    Inherits Global.System.Data.DataSet

    Private tableInspectionSections As InspectionSectionsDataTable

    Private tableInspectionCategories As InspectionCategoriesDataTable

    Private tableInspectionComponents As InspectionComponentsDataTable

    Private tableInspectionNarratives As InspectionNarrativesDataTable

    Private tableInspectionNarrativePictures As InspectionNarrativePicturesDataTable

    Private tableInspectionDocuments As InspectionDocumentsDataTable

    Private tableInspectionContacts As InspectionContactsDataTable

    Private tableVersion As VersionDataTable

    Private tableInspections As InspectionsDataTable

    Private tableInspectionGeneralComments As InspectionGeneralCommentsDataTable

    Private tableInvoices As InvoicesDataTable

    Private tableInvoiceLineItems As InvoiceLineItemsDataTable

    Private relationFK_Inspections_InspectionDocuments As Global.System.Data.DataRelation

    Private relationFK_Inspections_InspectionContacts As Global.System.Data.DataRelation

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
            If (Not (ds.Tables("InspectionSections")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionSectionsDataTable(ds.Tables("InspectionSections")))
            End If
            If (Not (ds.Tables("InspectionCategories")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionCategoriesDataTable(ds.Tables("InspectionCategories")))
            End If
            If (Not (ds.Tables("InspectionComponents")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionComponentsDataTable(ds.Tables("InspectionComponents")))
            End If
            If (Not (ds.Tables("InspectionNarratives")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionNarrativesDataTable(ds.Tables("InspectionNarratives")))
            End If
            If (Not (ds.Tables("InspectionNarrativePictures")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionNarrativePicturesDataTable(ds.Tables("InspectionNarrativePictures")))
            End If
            If (Not (ds.Tables("InspectionDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionDocumentsDataTable(ds.Tables("InspectionDocuments")))
            End If
            If (Not (ds.Tables("InspectionContacts")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionContactsDataTable(ds.Tables("InspectionContacts")))
            End If
            If (Not (ds.Tables("Version")) Is Nothing) Then
                MyBase.Tables.Add(New VersionDataTable(ds.Tables("Version")))
            End If
            If (Not (ds.Tables("Inspections")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionsDataTable(ds.Tables("Inspections")))
            End If
            If (Not (ds.Tables("InspectionGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionGeneralCommentsDataTable(ds.Tables("InspectionGeneralComments")))
            End If
            If (Not (ds.Tables("Invoices")) Is Nothing) Then
                MyBase.Tables.Add(New InvoicesDataTable(ds.Tables("Invoices")))
            End If
            If (Not (ds.Tables("InvoiceLineItems")) Is Nothing) Then
                MyBase.Tables.Add(New InvoiceLineItemsDataTable(ds.Tables("InvoiceLineItems")))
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
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionSections() As InspectionSectionsDataTable
        Get
            Return Me.tableInspectionSections
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionCategories() As InspectionCategoriesDataTable
        Get
            Return Me.tableInspectionCategories
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionComponents() As InspectionComponentsDataTable
        Get
            Return Me.tableInspectionComponents
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionNarratives() As InspectionNarrativesDataTable
        Get
            Return Me.tableInspectionNarratives
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionNarrativePictures() As InspectionNarrativePicturesDataTable
        Get
            Return Me.tableInspectionNarrativePictures
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionDocuments() As InspectionDocumentsDataTable
        Get
            Return Me.tableInspectionDocuments
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionContacts() As InspectionContactsDataTable
        Get
            Return Me.tableInspectionContacts
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Version() As VersionDataTable
        Get
            Return Me.tableVersion
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Inspections() As InspectionsDataTable
        Get
            Return Me.tableInspections
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InspectionGeneralComments() As InspectionGeneralCommentsDataTable
        Get
            Return Me.tableInspectionGeneralComments
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Invoices() As InvoicesDataTable
        Get
            Return Me.tableInvoices
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property InvoiceLineItems() As InvoiceLineItemsDataTable
        Get
            Return Me.tableInvoiceLineItems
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
        Dim cln As TransportInspectionDataSet = CType(MyBase.Clone, TransportInspectionDataSet)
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
            If (Not (ds.Tables("InspectionSections")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionSectionsDataTable(ds.Tables("InspectionSections")))
            End If
            If (Not (ds.Tables("InspectionCategories")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionCategoriesDataTable(ds.Tables("InspectionCategories")))
            End If
            If (Not (ds.Tables("InspectionComponents")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionComponentsDataTable(ds.Tables("InspectionComponents")))
            End If
            If (Not (ds.Tables("InspectionNarratives")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionNarrativesDataTable(ds.Tables("InspectionNarratives")))
            End If
            If (Not (ds.Tables("InspectionNarrativePictures")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionNarrativePicturesDataTable(ds.Tables("InspectionNarrativePictures")))
            End If
            If (Not (ds.Tables("InspectionDocuments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionDocumentsDataTable(ds.Tables("InspectionDocuments")))
            End If
            If (Not (ds.Tables("InspectionContacts")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionContactsDataTable(ds.Tables("InspectionContacts")))
            End If
            If (Not (ds.Tables("Version")) Is Nothing) Then
                MyBase.Tables.Add(New VersionDataTable(ds.Tables("Version")))
            End If
            If (Not (ds.Tables("Inspections")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionsDataTable(ds.Tables("Inspections")))
            End If
            If (Not (ds.Tables("InspectionGeneralComments")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionGeneralCommentsDataTable(ds.Tables("InspectionGeneralComments")))
            End If
            If (Not (ds.Tables("Invoices")) Is Nothing) Then
                MyBase.Tables.Add(New InvoicesDataTable(ds.Tables("Invoices")))
            End If
            If (Not (ds.Tables("InvoiceLineItems")) Is Nothing) Then
                MyBase.Tables.Add(New InvoiceLineItemsDataTable(ds.Tables("InvoiceLineItems")))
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
        Me.tableInspectionSections = CType(MyBase.Tables("InspectionSections"), InspectionSectionsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionSections) Is Nothing) Then
                Me.tableInspectionSections.InitVars()
            End If
        End If
        Me.tableInspectionCategories = CType(MyBase.Tables("InspectionCategories"), InspectionCategoriesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionCategories) Is Nothing) Then
                Me.tableInspectionCategories.InitVars()
            End If
        End If
        Me.tableInspectionComponents = CType(MyBase.Tables("InspectionComponents"), InspectionComponentsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionComponents) Is Nothing) Then
                Me.tableInspectionComponents.InitVars()
            End If
        End If
        Me.tableInspectionNarratives = CType(MyBase.Tables("InspectionNarratives"), InspectionNarrativesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionNarratives) Is Nothing) Then
                Me.tableInspectionNarratives.InitVars()
            End If
        End If
        Me.tableInspectionNarrativePictures = CType(MyBase.Tables("InspectionNarrativePictures"), InspectionNarrativePicturesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionNarrativePictures) Is Nothing) Then
                Me.tableInspectionNarrativePictures.InitVars()
            End If
        End If
        Me.tableInspectionDocuments = CType(MyBase.Tables("InspectionDocuments"), InspectionDocumentsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionDocuments) Is Nothing) Then
                Me.tableInspectionDocuments.InitVars()
            End If
        End If
        Me.tableInspectionContacts = CType(MyBase.Tables("InspectionContacts"), InspectionContactsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionContacts) Is Nothing) Then
                Me.tableInspectionContacts.InitVars()
            End If
        End If
        Me.tableVersion = CType(MyBase.Tables("Version"), VersionDataTable)
        If (initTable = True) Then
            If (Not (Me.tableVersion) Is Nothing) Then
                Me.tableVersion.InitVars()
            End If
        End If
        Me.tableInspections = CType(MyBase.Tables("Inspections"), InspectionsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspections) Is Nothing) Then
                Me.tableInspections.InitVars()
            End If
        End If
        Me.tableInspectionGeneralComments = CType(MyBase.Tables("InspectionGeneralComments"), InspectionGeneralCommentsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInspectionGeneralComments) Is Nothing) Then
                Me.tableInspectionGeneralComments.InitVars()
            End If
        End If
        Me.tableInvoices = CType(MyBase.Tables("Invoices"), InvoicesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInvoices) Is Nothing) Then
                Me.tableInvoices.InitVars()
            End If
        End If
        Me.tableInvoiceLineItems = CType(MyBase.Tables("InvoiceLineItems"), InvoiceLineItemsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInvoiceLineItems) Is Nothing) Then
                Me.tableInvoiceLineItems.InitVars()
            End If
        End If
        Me.relationFK_Inspections_InspectionDocuments = Me.Relations("FK_Inspections_InspectionDocuments")
        Me.relationFK_Inspections_InspectionContacts = Me.Relations("FK_Inspections_InspectionContacts")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "TransportInspectionDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TransportInspectionDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableInspectionSections = New InspectionSectionsDataTable()
        MyBase.Tables.Add(Me.tableInspectionSections)
        Me.tableInspectionCategories = New InspectionCategoriesDataTable()
        MyBase.Tables.Add(Me.tableInspectionCategories)
        Me.tableInspectionComponents = New InspectionComponentsDataTable()
        MyBase.Tables.Add(Me.tableInspectionComponents)
        Me.tableInspectionNarratives = New InspectionNarrativesDataTable()
        MyBase.Tables.Add(Me.tableInspectionNarratives)
        Me.tableInspectionNarrativePictures = New InspectionNarrativePicturesDataTable()
        MyBase.Tables.Add(Me.tableInspectionNarrativePictures)
        Me.tableInspectionDocuments = New InspectionDocumentsDataTable()
        MyBase.Tables.Add(Me.tableInspectionDocuments)
        Me.tableInspectionContacts = New InspectionContactsDataTable()
        MyBase.Tables.Add(Me.tableInspectionContacts)
        Me.tableVersion = New VersionDataTable()
        MyBase.Tables.Add(Me.tableVersion)
        Me.tableInspections = New InspectionsDataTable()
        MyBase.Tables.Add(Me.tableInspections)
        Me.tableInspectionGeneralComments = New InspectionGeneralCommentsDataTable()
        MyBase.Tables.Add(Me.tableInspectionGeneralComments)
        Me.tableInvoices = New InvoicesDataTable()
        MyBase.Tables.Add(Me.tableInvoices)
        Me.tableInvoiceLineItems = New InvoiceLineItemsDataTable()
        MyBase.Tables.Add(Me.tableInvoiceLineItems)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Inspections_InspectionSections", New Global.System.Data.DataColumn() {Me.tableInspections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionSections.Parent_IDColumn})
        Me.tableInspectionSections.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_InspectionSections_InspectionCategories", New Global.System.Data.DataColumn() {Me.tableInspectionSections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionCategories.Parent_IDColumn})
        Me.tableInspectionCategories.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_InspectionCategories_InspectionComponents", New Global.System.Data.DataColumn() {Me.tableInspectionCategories.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionComponents.Parent_IDColumn})
        Me.tableInspectionComponents.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_InspectionComponents_InspectionNarratives", New Global.System.Data.DataColumn() {Me.tableInspectionComponents.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionNarratives.Parent_IDColumn})
        Me.tableInspectionNarratives.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_InspectionNarratives_InspectionNarrativePictures", New Global.System.Data.DataColumn() {Me.tableInspectionNarratives.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionNarrativePictures.Parent_IDColumn})
        Me.tableInspectionNarrativePictures.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Inspections_InspectionDocuments", New Global.System.Data.DataColumn() {Me.tableInspections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionDocuments.Parent_IDColumn})
        Me.tableInspectionDocuments.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Inspections_InspectionContacts", New Global.System.Data.DataColumn() {Me.tableInspections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionContacts.Inspection_IDColumn})
        Me.tableInspectionContacts.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Inspections_InspectionGeneralComments", New Global.System.Data.DataColumn() {Me.tableInspections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionGeneralComments.Parent_IDColumn})
        Me.tableInspectionGeneralComments.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Invoices_InvoiceLineItems", New Global.System.Data.DataColumn() {Me.tableInvoices.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInvoiceLineItems.Invoice_IDColumn})
        Me.tableInvoiceLineItems.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_Inspections_InspectionDocuments = New Global.System.Data.DataRelation("FK_Inspections_InspectionDocuments", New Global.System.Data.DataColumn() {Me.tableInspections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionDocuments.Parent_IDColumn}, False)
        Me.Relations.Add(Me.relationFK_Inspections_InspectionDocuments)
        Me.relationFK_Inspections_InspectionContacts = New Global.System.Data.DataRelation("FK_Inspections_InspectionContacts", New Global.System.Data.DataColumn() {Me.tableInspections.IDColumn}, New Global.System.Data.DataColumn() {Me.tableInspectionContacts.Inspection_IDColumn}, False)
        Me.Relations.Add(Me.relationFK_Inspections_InspectionContacts)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionSections() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionCategories() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionComponents() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionNarratives() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionNarrativePictures() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionDocuments() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionContacts() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeVersion() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspections() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInspectionGeneralComments() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInvoices() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInvoiceLineItems() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

End Class
