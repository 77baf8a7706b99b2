Option Strict Off
Option Explicit On

Partial Public Class TransportLibraryDataSet
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub LibrariesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibrariesRowChangeEvent)
    
    Public Delegate Sub LibrarySectionsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibrarySectionsRowChangeEvent)
    
    Public Delegate Sub LibraryCategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryCategoriesRowChangeEvent)
    
    Public Delegate Sub LibraryComponentsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryComponentsRowChangeEvent)
    
    Public Delegate Sub LibraryNarrativesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryNarrativesRowChangeEvent)
    
    Public Delegate Sub LibraryNarrativePicturesRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryNarrativePicturesRowChangeEvent)
    
    Public Delegate Sub LibraryDocumentsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryDocumentsRowChangeEvent)
    
    Public Delegate Sub LibraryGeneralCommentsRowChangeEventHandler(ByVal sender As Object, ByVal e As LibraryGeneralCommentsRowChangeEvent)
    
    Public Delegate Sub VersionRowChangeEventHandler(ByVal sender As Object, ByVal e As VersionRowChangeEvent)
    
    Partial Public Class LibraryComponentsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetLibraryNarrativesRows() As LibraryNarrativesRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_LibraryComponents_LibraryNarratives")),LibraryNarrativesRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LibraryNarrativesRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryNarratives As LibraryNarrativesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryNarratives = CType(Me.Table,LibraryNarrativesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarratives.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryNarratives.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarratives.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryNarratives.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NarrativeType() As String
            Get
                Return CType(Me(Me.tableLibraryNarratives.NarrativeTypeColumn),String)
            End Get
            Set
                Me(Me.tableLibraryNarratives.NarrativeTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Summary() As String
            Get
                Return CType(Me(Me.tableLibraryNarratives.SummaryColumn),String)
            End Get
            Set
                Me(Me.tableLibraryNarratives.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullText() As String
            Get
                Return CType(Me(Me.tableLibraryNarratives.FullTextColumn),String)
            End Get
            Set
                Me(Me.tableLibraryNarratives.FullTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected() As Boolean
            Get
                Return CType(Me(Me.tableLibraryNarratives.SelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableLibraryNarratives.SelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarratives.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryNarratives.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraryNarratives.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryNarratives.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryComponentsRow() As LibraryComponentsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_LibraryComponents_LibraryNarratives")),LibraryComponentsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_LibraryComponents_LibraryNarratives"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarratives.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryNarratives.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetLibraryNarrativePicturesRows() As LibraryNarrativePicturesRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_LibraryNarratives_LibraryNarrativePictures")),LibraryNarrativePicturesRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LibraryNarrativePicturesRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryNarrativePictures As LibraryNarrativePicturesDataTable
        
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnotationData' in table 'LibraryNarrativePictures' is DBNull.",e)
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompositeImageData' in table 'LibraryNarrativePictures"& _ 
                            "' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.CompositeImageDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompositeThumbnailData() As Byte()
            Get
                Return CType(Me(Me.tableLibraryNarrativePictures.CompositeThumbnailDataColumn),Byte())
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.CompositeThumbnailDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryNarrativesRow() As LibraryNarrativesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_LibraryNarratives_LibraryNarrativePictures")),LibraryNarrativesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_LibraryNarratives_LibraryNarrativePictures"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnnotationDataNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictures.AnnotationDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnnotationDataNull()
            Me(Me.tableLibraryNarrativePictures.AnnotationDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompositeImageDataNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictures.CompositeImageDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompositeImageDataNull()
            Me(Me.tableLibraryNarrativePictures.CompositeImageDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LibraryDocumentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryDocuments As LibraryDocumentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryDocuments = CType(Me.Table,LibraryDocumentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLibraryDocuments.Parent_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Parent_ID' in table 'LibraryDocuments' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableLibraryDocuments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocumentType_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLibraryDocuments.DocumentType_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DocumentType_ID' in table 'LibraryDocuments' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableLibraryDocuments.DocumentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentType_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.ContentType_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.ContentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableLibraryDocuments.NameColumn),String)
            End Get
            Set
                Me(Me.tableLibraryDocuments.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Content() As String
            Get
                Return CType(Me(Me.tableLibraryDocuments.ContentColumn),String)
            End Get
            Set
                Me(Me.tableLibraryDocuments.ContentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryDocuments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryDocuments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraryDocuments.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryDocuments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibrariesRow() As LibrariesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Libraries_LibraryDocuments")),LibrariesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Libraries_LibraryDocuments"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParent_IDNull() As Boolean
            Return Me.IsNull(Me.tableLibraryDocuments.Parent_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParent_IDNull()
            Me(Me.tableLibraryDocuments.Parent_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDocumentType_IDNull() As Boolean
            Return Me.IsNull(Me.tableLibraryDocuments.DocumentType_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDocumentType_IDNull()
            Me(Me.tableLibraryDocuments.DocumentType_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryDocuments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryDocuments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LibraryGeneralCommentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableLibraryGeneralComments As LibraryGeneralCommentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryGeneralComments = CType(Me.Table,LibraryGeneralCommentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected() As Boolean
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.SelectedColumn),Boolean)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.SelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Summary() As String
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.SummaryColumn),String)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullText() As String
            Get
                Return CType(Me(Me.tableLibraryGeneralComments.FullTextColumn),String)
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.FullTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryGeneralComments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VersionRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As VersionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As VersionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As VersionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibrariesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibrariesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibrariesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibrariesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibrarySectionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibrarySectionsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibrarySectionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibrarySectionsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryCategoriesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryCategoriesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryCategoriesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryCategoriesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryComponentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryComponentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryComponentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryComponentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryNarrativesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryNarrativesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryNarrativesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryNarrativesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryNarrativePicturesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryNarrativePicturesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryNarrativePicturesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryNarrativePicturesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryDocumentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryDocumentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryDocumentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryDocumentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LibraryGeneralCommentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LibraryGeneralCommentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LibraryGeneralCommentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LibraryGeneralCommentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
