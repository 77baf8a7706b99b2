Option Compare Text
Option Strict Off
Option Explicit On

Imports DorraNex.Common.Interfaces
Imports DorraNex.Common.DAL.Collections

Partial Public Class InspectionAccess
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SelectedNarrativesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InspectionAccess = New InspectionAccess()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SelectedNarrativesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionSectionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionSections As InspectionSectionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionSections = CType(Me.Table,InspectionSectionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionSections.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionSections.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionSections.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionSections' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionSections.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionSections.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionSections.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspectionSections.NameColumn),String)
            End Get
            Set
                Me(Me.tableInspectionSections.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionSections.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionSections.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionSections.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionSections.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemState() As Integer
            Get
                Return CType(Me(Me.tableInspectionSections.ItemStateColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionSections.ItemStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SyncLibrary() As Boolean
            Get
                Return CType(Me(Me.tableInspectionSections.SyncLibraryColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionSections.SyncLibraryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionSections.VirtualColumnsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'InspectionSections' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionSections.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionSections.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionSections.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInspectionSections.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableInspectionSections.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionSections.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionSections.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionCategories As InspectionCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionCategories = CType(Me.Table,InspectionCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionCategories.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionCategories.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionCategories.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionCategories.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionCategories.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionCategories' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionCategories.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspectionCategories.NameColumn),String)
            End Get
            Set
                Me(Me.tableInspectionCategories.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionCategories.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionCategories.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemState() As Integer
            Get
                Return CType(Me(Me.tableInspectionCategories.ItemStateColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionCategories.ItemStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SyncLibrary() As Boolean
            Get
                Return CType(Me(Me.tableInspectionCategories.SyncLibraryColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionCategories.SyncLibraryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull() Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspectionCategories.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionCategories.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionCategories.VirtualColumnsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'InspectionCategories' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionCategories.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionCategories.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionCategories.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInspectionCategories.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableInspectionCategories.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionCategories.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionCategories.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionComponentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionComponents As InspectionComponentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionComponents = CType(Me.Table,InspectionComponentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionComponents.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionComponents.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionComponents.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionComponents' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionComponents.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionComponents.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionComponents.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspectionComponents.NameColumn),String)
            End Get
            Set
                Me(Me.tableInspectionComponents.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionComponents.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionComponents.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemState() As Integer
            Get
                Return CType(Me(Me.tableInspectionComponents.ItemStateColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionComponents.ItemStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SyncLibrary() As Boolean
            Get
                Return CType(Me(Me.tableInspectionComponents.SyncLibraryColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionComponents.SyncLibraryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableInspectionComponents.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionComponents.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionComponents.VirtualColumnsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'InspectionComponents' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionComponents.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionComponents.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionComponents.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInspectionComponents.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableInspectionComponents.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionComponents.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionComponents.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionNarrativesRow
        Inherits Global.System.Data.DataRow
        Implements INarrative
        
        Private tableInspectionNarratives As InspectionNarrativesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionNarratives = CType(Me.Table,InspectionNarrativesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarratives.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionNarratives.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarratives.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionNarratives.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionNarratives.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionNarratives' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionNarratives.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Summary() As String
            Get
                Return CType(Me(Me.tableInspectionNarratives.SummaryColumn),String)
            End Get
            Set
                Me(Me.tableInspectionNarratives.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarratives.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionNarratives.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullText() As String
            Get
                Return CType(Me(Me.tableInspectionNarratives.FullTextColumn),String)
            End Get
            Set
                Me(Me.tableInspectionNarratives.FullTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NarrativeType() As String
            Get
                Return CType(Me(Me.tableInspectionNarratives.NarrativeTypeColumn),String)
            End Get
            Set
                Me(Me.tableInspectionNarratives.NarrativeTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected() As Boolean
            Get
                Return CType(Me(Me.tableInspectionNarratives.SelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionNarratives.SelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionNarratives.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionNarratives.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SyncLibrary() As Boolean
            Get
                Return CType(Me(Me.tableInspectionNarratives.SyncLibraryColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionNarratives.SyncLibraryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionNarratives.VirtualColumnsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VirtualColumnsXML' in table 'InspectionNarratives' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionNarratives.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarratives.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionNarratives.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarratives.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableInspectionNarratives.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarratives.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionNarratives.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Summary
        End Function

#Region "INarrative Members"

        Private Property INarrative_FullText() As String Implements Common.Interfaces.INarrative.FullText
            Get
                Return Me.FullText
            End Get
            Set(ByVal value As String)
                Me.FullText = value
            End Set
        End Property

        Private Property INarrative_NarrativeType() As String Implements Common.Interfaces.INarrative.NarrativeType
            Get
                Return Me.NarrativeType
            End Get
            Set(ByVal value As String)
                Me.NarrativeType = value
            End Set
        End Property

        Private Property INarrative_Notes() As String Implements Common.Interfaces.INarrative.Notes
            Get
                Return Me.Notes
            End Get
            Set(ByVal value As String)
                Me.Notes = value
            End Set
        End Property

        Private Property INarrative_Summary() As String Implements Common.Interfaces.INarrative.Summary
            Get
                Return Me.Summary
            End Get
            Set(ByVal value As String)
                Me.Summary = value
            End Set
        End Property

#End Region

#Region "IRowBasedItem Members"

        Private ReadOnly Property IRowBasedItem_ID() As Integer Implements Common.Interfaces.IRowBasedItem.ID
            Get
                Return Me.ID
            End Get
        End Property

        Property Name() As String Implements Common.Interfaces.IRowBasedItem.Name
            Get
                Return Me.Summary
            End Get
            Set(ByVal value As String)
                Me.Summary = value
            End Set
        End Property

        ReadOnly Property Row() As System.Data.DataRow Implements Common.Interfaces.IRowBasedItem.Row
            Get
                Return Me
            End Get
        End Property

        Sub Save() Implements Common.Interfaces.IRowBasedItem.Save
            IVCollectionBase.SaveItem(Me)
        End Sub

        Private Function IRowBasedItem_ToString() As String Implements Common.Interfaces.IRowBasedItem.ToString
            Return Me.ToString()
        End Function

#End Region

        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InspectionNarrativePicturesRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionNarrativePictures As InspectionNarrativePicturesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionNarrativePictures = CType(Me.Table,InspectionNarrativePicturesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionNarrativePictures.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionNarrativePictures'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Caption() As String
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.CaptionColumn),String)
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.CaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OriginalImageData() As Byte()
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.OriginalImageDataColumn),Byte())
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.OriginalImageDataColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
