Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports BriroZo.DAL.VirtualColumns

Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.Enums
Imports DorraNex.Common.DAL.InspectionAccess

<Serializable(),  _
 System.ComponentModel.DesignerCategory("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("InspectionAccess"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 CLSCompliant(true),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class InspectionAccess
    Inherits DataSet
    
    Private tableInspectionSections As InspectionSectionsDataTable
    
    Private tableInspectionCategories As InspectionCategoriesDataTable
    
    Private tableInspectionComponents As InspectionComponentsDataTable
    
    Private tableInspectionNarratives As InspectionNarrativesDataTable
    
    Private tableInspectionNarrativePictures As InspectionNarrativePicturesDataTable
    
    Private tableInspectionNarrativePictureThumbnails As InspectionNarrativePictureThumbnailsDataTable
    
    Private tableInspections As InspectionsDataTable
    
    Private tableInspectionItemBranch As InspectionItemBranchDataTable
    
    Private tableSelectedNarratives As SelectedNarrativesDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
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
            If (Not (ds.Tables("InspectionNarrativePictureThumbnails")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionNarrativePictureThumbnailsDataTable(ds.Tables("InspectionNarrativePictureThumbnails")))
            End If
            If (Not (ds.Tables("Inspections")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionsDataTable(ds.Tables("Inspections")))
            End If
            If (Not (ds.Tables("InspectionItemBranch")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionItemBranchDataTable(ds.Tables("InspectionItemBranch")))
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
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property InspectionSections() As InspectionSectionsDataTable
        Get
            Return Me.tableInspectionSections
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property InspectionCategories() As InspectionCategoriesDataTable
        Get
            Return Me.tableInspectionCategories
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property InspectionComponents() As InspectionComponentsDataTable
        Get
            Return Me.tableInspectionComponents
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property InspectionNarratives() As InspectionNarrativesDataTable
        Get
            Return Me.tableInspectionNarratives
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property InspectionNarrativePictures() As InspectionNarrativePicturesDataTable
        Get
            Return Me.tableInspectionNarrativePictures
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property InspectionNarrativePictureThumbnails() As InspectionNarrativePictureThumbnailsDataTable
        Get
            Return Me.tableInspectionNarrativePictureThumbnails
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Inspections() As InspectionsDataTable
        Get
            Return Me.tableInspections
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property InspectionItemBranch() As InspectionItemBranchDataTable
        Get
            Return Me.tableInspectionItemBranch
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content),  _
     System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property SelectedNarratives() As SelectedNarrativesDataTable
        Get
            Return Me.tableSelectedNarratives
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As DataSet
        Dim cln As InspectionAccess = CType(MyBase.Clone,InspectionAccess)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As DataSet = New DataSet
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
            If (Not (ds.Tables("InspectionNarrativePictureThumbnails")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionNarrativePictureThumbnailsDataTable(ds.Tables("InspectionNarrativePictureThumbnails")))
            End If
            If (Not (ds.Tables("Inspections")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionsDataTable(ds.Tables("Inspections")))
            End If
            If (Not (ds.Tables("InspectionItemBranch")) Is Nothing) Then
                MyBase.Tables.Add(New InspectionItemBranchDataTable(ds.Tables("InspectionItemBranch")))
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
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream
        Me.WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableInspectionSections = CType(MyBase.Tables("InspectionSections"),InspectionSectionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionSections) Is Nothing) Then
                Me.tableInspectionSections.InitVars
            End If
        End If
        Me.tableInspectionCategories = CType(MyBase.Tables("InspectionCategories"),InspectionCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionCategories) Is Nothing) Then
                Me.tableInspectionCategories.InitVars
            End If
        End If
        Me.tableInspectionComponents = CType(MyBase.Tables("InspectionComponents"),InspectionComponentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionComponents) Is Nothing) Then
                Me.tableInspectionComponents.InitVars
            End If
        End If
        Me.tableInspectionNarratives = CType(MyBase.Tables("InspectionNarratives"),InspectionNarrativesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionNarratives) Is Nothing) Then
                Me.tableInspectionNarratives.InitVars
            End If
        End If
        Me.tableInspectionNarrativePictures = CType(MyBase.Tables("InspectionNarrativePictures"),InspectionNarrativePicturesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionNarrativePictures) Is Nothing) Then
                Me.tableInspectionNarrativePictures.InitVars
            End If
        End If
        Me.tableInspectionNarrativePictureThumbnails = CType(MyBase.Tables("InspectionNarrativePictureThumbnails"),InspectionNarrativePictureThumbnailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionNarrativePictureThumbnails) Is Nothing) Then
                Me.tableInspectionNarrativePictureThumbnails.InitVars
            End If
        End If
        Me.tableInspections = CType(MyBase.Tables("Inspections"),InspectionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspections) Is Nothing) Then
                Me.tableInspections.InitVars
            End If
        End If
        Me.tableInspectionItemBranch = CType(MyBase.Tables("InspectionItemBranch"),InspectionItemBranchDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInspectionItemBranch) Is Nothing) Then
                Me.tableInspectionItemBranch.InitVars
            End If
        End If
        Me.tableSelectedNarratives = CType(MyBase.Tables("SelectedNarratives"),SelectedNarrativesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSelectedNarratives) Is Nothing) Then
                Me.tableSelectedNarratives.InitVars
            End If
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "InspectionAccess"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.EnforceConstraints = false
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableInspectionSections = New InspectionSectionsDataTable
        MyBase.Tables.Add(Me.tableInspectionSections)
        Me.tableInspectionCategories = New InspectionCategoriesDataTable
        MyBase.Tables.Add(Me.tableInspectionCategories)
        Me.tableInspectionComponents = New InspectionComponentsDataTable
        MyBase.Tables.Add(Me.tableInspectionComponents)
        Me.tableInspectionNarratives = New InspectionNarrativesDataTable
        MyBase.Tables.Add(Me.tableInspectionNarratives)
        Me.tableInspectionNarrativePictures = New InspectionNarrativePicturesDataTable
        MyBase.Tables.Add(Me.tableInspectionNarrativePictures)
        Me.tableInspectionNarrativePictureThumbnails = New InspectionNarrativePictureThumbnailsDataTable
        MyBase.Tables.Add(Me.tableInspectionNarrativePictureThumbnails)
        Me.tableInspections = New InspectionsDataTable
        MyBase.Tables.Add(Me.tableInspections)
        Me.tableInspectionItemBranch = New InspectionItemBranchDataTable
        MyBase.Tables.Add(Me.tableInspectionItemBranch)
        Me.tableSelectedNarratives = New SelectedNarrativesDataTable
        MyBase.Tables.Add(Me.tableSelectedNarratives)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionSections() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionCategories() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionComponents() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionNarratives() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionNarrativePictures() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionNarrativePictureThumbnails() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspections() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInspectionItemBranch() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSelectedNarratives() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As InspectionAccess = New InspectionAccess
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Class InspectionCategoriesCollection
        Inherits IVTypedChildCollection(Of InspectionCategoriesDataTable, InspectionCategoriesRow, InspectionAccessTableAdapters.InspectionCategoriesTableAdapter)
        
        Public Sub New()
            MyBase.New("Category", "Categories", "Category's", "Categories")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As DataRow
            
            Dim row As InspectionCategoriesRow = CType(MyBase.CreateNewRow_Implementation,InspectionCategoriesRow)
            row.Parent_ID = CInt(Me.ParentID)
            
            Return row
        End Function
        
    End Class
    
    Public Class InspectionComponentsCollection
        Inherits IVTypedChildCollection(Of InspectionComponentsDataTable, InspectionComponentsRow, InspectionAccessTableAdapters.InspectionComponentsTableAdapter)
        
        Public Sub New()
            MyBase.New("Component", "Components", "Component's", "Components")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As DataRow
            
            Dim row As InspectionComponentsRow = CType(MyBase.CreateNewRow_Implementation,InspectionComponentsRow)
            row.Parent_ID = CInt(Me.ParentID)
            
            Return row
        End Function
        
    End Class
    
    <CLSCompliant(true)>  _
    Public Class InspectionDocumentsCollection
        Inherits InspectionDocumentsCollectionBase(Of InspectionsRow)
        
        Public Sub New(ByVal DocumentType As DocumentType)
            MyBase.New(DocumentType)
        End Sub
        
    End Class
    
    Public Class InspectionNarrativePictureThumbnailsCollection
        Inherits IVTypedChildCollection(Of InspectionNarrativePictureThumbnailsDataTable, InspectionNarrativePictureThumbnailsRow, InspectionAccessTableAdapters.InspectionNarrativePictureThumbnailsTableAdapter)
        
        Public Sub New()
            MyBase.New("Picture", "Pictures", "Picture's", "InspectionNarrativePictureThumbnails")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As DataRow
            Throw New InvalidOperationException(String.Format("CreateNewRow is not supported for collections of type '{0}'", Me.GetType.Name))
        End Function
        
    End Class
    
    Public Class InspectionNarrativePicturesCollection
        Inherits IVTypedChildCollection(Of InspectionNarrativePicturesDataTable, InspectionNarrativePicturesRow, InspectionAccessTableAdapters.InspectionNarrativePicturesTableAdapter)
        
        Public Sub New()
            MyBase.New("Inspection Picture", "Inspection Pictures", "Inspection Picture's", "InspectionNarrativePictures")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As DataRow
            
            Dim row As InspectionNarrativePicturesRow = CType(MyBase.CreateNewRow_Implementation,InspectionNarrativePicturesRow)
            row.Parent_ID = CInt(Me.ParentID)
            
            Return row
        End Function
        
    End Class
    
    Public Class InspectionNarrativesCollection
        Inherits IVTypedChildCollection(Of InspectionNarrativesDataTable, InspectionNarrativesRow, InspectionAccessTableAdapters.InspectionNarrativesTableAdapter)
        
        Public Sub New()
            MyBase.New("Narrative", "Narratives", "Narrative's", "Narratives")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As DataRow
            
            Dim row As InspectionNarrativesRow = CType(MyBase.CreateNewRow_Implementation,InspectionNarrativesRow)
            row.Parent_ID = CInt(Me.ParentID)
            
            Return row
        End Function
        
    End Class
    
    Public Class InspectionSectionsCollection
        Inherits IVTypedChildCollection(Of InspectionSectionsDataTable, InspectionSectionsRow, InspectionAccessTableAdapters.InspectionSectionsTableAdapter)
        
        Public Sub New()
            MyBase.New("Section", "Sections", "Section's", "Sections")
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As DataRow
            
            Dim row As InspectionSectionsRow = CType(MyBase.CreateNewRow_Implementation,InspectionSectionsRow)
            row.Parent_ID = CInt(Me.ParentID)
            
            Return row
        End Function
        
    End Class
    
    <CLSCompliant(true)>  _
    Public Class InspectionsCollection
        Inherits IVTypedRootCollection(Of InspectionsDataTable, InspectionsRow, InspectionAccessTableAdapters.InspectionsTableAdapter)
        
        Public Sub New()
            MyBase.New("Inspection", "Inspections", "Inspection's", "Inspections")
        End Sub
        
        Public Sub New(ByVal AutoLoad As Boolean)
            Me.New()
            If (AutoLoad = True) Then
                Me.Load(False)
            End If
        End Sub
        
        Protected Overrides Function CreateNewRow_Implementation() As DataRow
            
            Dim row As InspectionsRow = CType(MyBase.CreateNewRow_Implementation,InspectionsRow)
            Dim Today As Date = Now
            With row
                .DateCreated = Today
                .DateLastOpened = Today
                .DateOfInspection = Today
            End With
            
            Return row
        End Function
        
        
    End Class
    
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionSectionsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As DataColumn
        
        Private columnLibraryItem_ID As DataColumn
        
        Private columnParent_ID As DataColumn
        
        Private columnName As DataColumn
        
        Private columnSort As DataColumn
        
        Private columnNotes As DataColumn
        
        Private columnItemState As DataColumn
        
        Private columnSyncLibrary As DataColumn
        
        Private columnVirtualColumnsXML As DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InspectionSections"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LibraryItem_IDColumn() As DataColumn
            Get
                Return Me.columnLibraryItem_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Parent_IDColumn() As DataColumn
            Get
                Return Me.columnParent_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortColumn() As DataColumn
            Get
                Return Me.columnSort
            End Get
        End Property
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event InspectionSectionsRowChanging As InspectionSectionsRowChangeEventHandler
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event InspectionSectionsRowChanged As InspectionSectionsRowChangeEventHandler
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event InspectionSectionsRowDeleting As InspectionSectionsRowChangeEventHandler
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event InspectionSectionsRowDeleted As InspectionSectionsRowChangeEventHandler
        
        Private VirtualColumnManager As BriroZo.DAL.VirtualColumns.VirtualColumnManager
        
    End Class
    
End Class
