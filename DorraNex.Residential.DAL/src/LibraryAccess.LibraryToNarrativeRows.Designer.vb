Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class LibraryAccess
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SelectedNarrativesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SelectedNarrativesRowChangingEvent) Is Nothing) Then
                RaiseEvent SelectedNarrativesRowChanging(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SelectedNarrativesRowDeletedEvent) Is Nothing) Then
                RaiseEvent SelectedNarrativesRowDeleted(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SelectedNarrativesRowDeletingEvent) Is Nothing) Then
                RaiseEvent SelectedNarrativesRowDeleting(Me, New SelectedNarrativesRowChangeEvent(CType(e.Row,SelectedNarrativesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSelectedNarrativesRow(ByVal row As SelectedNarrativesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LibraryAccess = New LibraryAccess()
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
    Public Class LibrariesRow
        Inherits Global.System.Data.DataRow
        Implements DorraNex.Common.Interfaces.ILibrary

        Private tableLibraries As LibrariesDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraries = CType(Me.Table, LibrariesDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property ID() As Integer Implements Common.Interfaces.IRowBasedItem.ID
            Get
                Return CType(Me(Me.tableLibraries.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraries.IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Name() As String Implements Common.Interfaces.IRowBasedItem.Name
            Get
                Return CType(Me(Me.tableLibraries.NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraries.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraries.SortColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraries.SortColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property PrintOptionsXML() As String
            Get
                If Me.IsPrintOptionsXMLNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableLibraries.PrintOptionsXMLColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraries.PrintOptionsXMLColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraries.VirtualColumnsXMLColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraries.VirtualColumnsXMLColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property SourceLibraryID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraries.SourceLibraryIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SourceLibraryID' in table 'Libraries' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraries.SourceLibraryIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Notes() As String Implements Common.Interfaces.ILibrary.Notes
            Get
                If Me.IsNotesNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraries.NotesColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraries.NotesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsPrintOptionsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraries.PrintOptionsXMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetPrintOptionsXMLNull()
            Me(Me.tableLibraries.PrintOptionsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraries.VirtualColumnsXMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraries.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsSourceLibraryIDNull() As Boolean
            Return Me.IsNull(Me.tableLibraries.SourceLibraryIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetSourceLibraryIDNull()
            Me(Me.tableLibraries.SourceLibraryIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableLibraries.NotesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetNotesNull()
            Me(Me.tableLibraries.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Overrides Function ToString() As String Implements Common.Interfaces.IRowBasedItem.ToString
            Return Name
        End Function

        Private ReadOnly Property Row() As Global.System.Data.DataRow Implements Common.Interfaces.IRowBasedItem.Row
            Get
                Return Me
            End Get
        End Property

        Public Sub Save() Implements Common.Interfaces.IRowBasedItem.Save
            Common.DAL.Collections.IVCollectionBase.SaveItem(Me)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibrarySectionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibrarySections As LibrarySectionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibrarySections = CType(Me.Table,LibrarySectionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibrarySections.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibrarySections.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibrarySections.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibrarySections.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableLibrarySections.NameColumn),String)
            End Get
            Set
                Me(Me.tableLibrarySections.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibrarySections.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibrarySections.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty 
                Else
                    Return CType(Me(Me.tableLibrarySections.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibrarySections.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return String.Empty 
                Else
                    Return CType(Me(Me.tableLibrarySections.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibrarySections.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibrarySections.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibrarySections.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableLibrarySections.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableLibrarySections.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return me.Name
        End Function 
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryCategories As LibraryCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryCategories = CType(Me.Table,LibraryCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryCategories.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryCategories.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryCategories.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryCategories.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableLibraryCategories.NameColumn),String)
            End Get
            Set
                Me(Me.tableLibraryCategories.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryCategories.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryCategories.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty 
                Else
                    Return CType(Me(Me.tableLibraryCategories.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryCategories.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return String.Empty 
                Else
                    Return CType(Me(Me.tableLibraryCategories.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryCategories.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryCategories.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryCategories.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableLibraryCategories.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableLibraryCategories.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryComponentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryComponents As LibraryComponentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryComponents = CType(Me.Table,LibraryComponentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryComponents.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryComponents.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryComponents.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryComponents.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableLibraryComponents.NameColumn),String)
            End Get
            Set
                Me(Me.tableLibraryComponents.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryComponents.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryComponents.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty 
                Else
                    Return CType(Me(Me.tableLibraryComponents.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryComponents.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return String.Empty 
                Else
                    Return CType(Me(Me.tableLibraryComponents.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryComponents.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryComponents.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryComponents.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableLibraryComponents.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableLibraryComponents.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Return Me.Name
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryNarrativesRow
        Inherits Global.System.Data.DataRow
        Implements DorraNex.Common.Interfaces.INarrative

        Private tableLibraryNarratives As LibraryNarrativesDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryNarratives = CType(Me.Table, LibraryNarrativesDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property ID() As Integer Implements Common.Interfaces.IRowBasedItem.ID
            Get
                Return CType(Me(Me.tableLibraryNarratives.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarratives.IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarratives.Parent_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarratives.Parent_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property NarrativeType() As String Implements Common.Interfaces.INarrative.NarrativeType
            Get
                Return CType(Me(Me.tableLibraryNarratives.NarrativeTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarratives.NarrativeTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Summary() As String Implements Common.Interfaces.INarrative.Summary, Common.Interfaces.IRowBasedItem.Name
            Get
                Return CType(Me(Me.tableLibraryNarratives.SummaryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarratives.SummaryColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property FullText() As String Implements Common.Interfaces.INarrative.FullText
            Get
                Return CType(Me(Me.tableLibraryNarratives.FullTextColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarratives.FullTextColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Selected() As Boolean
            Get
                Return CType(Me(Me.tableLibraryNarratives.SelectedColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableLibraryNarratives.SelectedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarratives.SortColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarratives.SortColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraryNarratives.VirtualColumnsXMLColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarratives.VirtualColumnsXMLColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property Notes() As String Implements Common.Interfaces.INarrative.Notes
            Get
                If Me.IsNotesNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableLibraryNarratives.NotesColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarratives.NotesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarratives.VirtualColumnsXMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryNarratives.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarratives.NotesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetNotesNull()
            Me(Me.tableLibraryNarratives.NotesColumn) = Global.System.Convert.DBNull
        End Sub

        Public Overrides Function ToString() As String Implements Common.Interfaces.IRowBasedItem.ToString
            Return Me.Summary
        End Function

        Private ReadOnly Property Row() As Global.System.Data.DataRow Implements Common.Interfaces.IRowBasedItem.Row
            Get
                Return Me
            End Get
        End Property

        Public Sub Save() Implements Common.Interfaces.IRowBasedItem.Save
            Common.DAL.Collections.IVCollectionBase.SaveItem(Me)
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LibraryNarrativePicturesRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryNarrativePictures As LibraryNarrativePicturesDataTable
        
        Friend _OriginalImage As Global.System.Drawing.Image
        
        Friend _CompositeThumbnail As Global.System.Drawing.Image
        
        Friend _CompositeImage As Global.System.Drawing.Image
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryNarrativePictures = CType(Me.Table,LibraryNarrativePicturesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarrativePictures.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarrativePictures.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Caption() As String
            Get
                Return CType(Me(Me.tableLibraryNarrativePictures.CaptionColumn),String)
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.CaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarrativePictures.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OriginalImageData() As Byte()
            Get
                Return CType(Me(Me.tableLibraryNarrativePictures.OriginalImageDataColumn),Byte())
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.OriginalImageDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnnotationData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableLibraryNarrativePictures.AnnotationDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnotationData' in table 'LibraryNarrativePictures' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.AnnotationDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompositeImageData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableLibraryNarrativePictures.CompositeImageDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompositeImageData' in table 'LibraryNarrativePictures' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.CompositeImageDataColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
