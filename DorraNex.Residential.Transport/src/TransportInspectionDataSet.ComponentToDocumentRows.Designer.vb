Option Strict Off
Option Explicit On

Partial Public Class TransportInspectionDataSet
    Inherits Global.System.Data.DataSet
    
    Public Partial Class InspectionCategoriesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_NameNull() As Boolean
            Return Me.IsNull(Me.tableInspectionCategories.LibraryItem_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_NameNull()
            Me(Me.tableInspectionCategories.LibraryItem_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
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
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionComponents.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionComponents.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionComponents.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionComponents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionComponents.LibraryItem_IDColumn) = value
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
        Public Property ChildrenLoaded() As Boolean
            Get
                Return CType(Me(Me.tableInspectionComponents.ChildrenLoadedColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionComponents.ChildrenLoadedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionComponents.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionComponents.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionComponents.LibraryItem_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_Name' in table 'InspectionComponents' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionComponents.LibraryItem_NameColumn) = value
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
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionComponents.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionComponents.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_NameNull() As Boolean
            Return Me.IsNull(Me.tableInspectionComponents.LibraryItem_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_NameNull()
            Me(Me.tableInspectionComponents.LibraryItem_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionNarrativesRow
        Inherits Global.System.Data.DataRow
        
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
        Public Property ChildrenLoaded() As Boolean
            Get
                Return CType(Me(Me.tableInspectionNarratives.ChildrenLoadedColumn),Boolean)
            End Get
            Set
                Me(Me.tableInspectionNarratives.ChildrenLoadedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionNarratives.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionNarratives.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_Summary() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionNarratives.LibraryItem_SummaryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_Summary' in table 'InspectionNarratives' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionNarratives.LibraryItem_SummaryColumn) = value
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
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarratives.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionNarratives.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_SummaryNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarratives.LibraryItem_SummaryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_SummaryNull()
            Me(Me.tableInspectionNarratives.LibraryItem_SummaryColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionNarrativePicturesRow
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionNarrativePictures' i"& _ 
                            "s DBNull.", e)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnnotationData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInspectionNarrativePictures.AnnotationDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnotationData' in table 'InspectionNarrativePictures' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.AnnotationDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompositeImageData() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableInspectionNarrativePictures.CompositeImageDataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompositeImageData' in table 'InspectionNarrativePicture"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.CompositeImageDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompositeThumbnailData() As Byte()
            Get
                Return CType(Me(Me.tableInspectionNarrativePictures.CompositeThumbnailDataColumn),Byte())
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.CompositeThumbnailDataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_Caption() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionNarrativePictures.LibraryItem_CaptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_Caption' in table 'InspectionNarrativePicture"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionNarrativePictures.LibraryItem_CaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionNarrativePictures.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnnotationDataNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.AnnotationDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnnotationDataNull()
            Me(Me.tableInspectionNarrativePictures.AnnotationDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompositeImageDataNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.CompositeImageDataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompositeImageDataNull()
            Me(Me.tableInspectionNarrativePictures.CompositeImageDataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionNarrativePictures.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_CaptionNull() As Boolean
            Return Me.IsNull(Me.tableInspectionNarrativePictures.LibraryItem_CaptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_CaptionNull()
            Me(Me.tableInspectionNarrativePictures.LibraryItem_CaptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InspectionDocumentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionDocuments As InspectionDocumentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionDocuments = CType(Me.Table,InspectionDocumentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.Parent_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.Parent_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocumentType_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.DocumentType_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.DocumentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentType_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.ContentType_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.ContentType_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInspectionDocuments.LibraryItem_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_ID' in table 'InspectionDocuments' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionDocuments.LibraryItem_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableInspectionDocuments.NameColumn),String)
            End Get
            Set
                Me(Me.tableInspectionDocuments.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Content() As String
            Get
                Return CType(Me(Me.tableInspectionDocuments.ContentColumn),String)
            End Get
            Set
                Me(Me.tableInspectionDocuments.ContentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableInspectionDocuments.SortColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionDocuments.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInspectionDocuments.VirtualColumnsXMLColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInspectionDocuments.VirtualColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LibraryItem_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionDocuments.LibraryItem_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryItem_Name' in table 'InspectionDocuments' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionDocuments.LibraryItem_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InspectionsRow() As InspectionsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Inspections_InspectionDocuments")),InspectionsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Inspections_InspectionDocuments"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_IDNull() As Boolean
            Return Me.IsNull(Me.tableInspectionDocuments.LibraryItem_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_IDNull()
            Me(Me.tableInspectionDocuments.LibraryItem_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableInspectionDocuments.VirtualColumnsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableInspectionDocuments.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLibraryItem_NameNull() As Boolean
            Return Me.IsNull(Me.tableInspectionDocuments.LibraryItem_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLibraryItem_NameNull()
            Me(Me.tableInspectionDocuments.LibraryItem_NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Partial Class InspectionContactsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInspectionContacts As InspectionContactsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInspectionContacts = CType(Me.Table,InspectionContactsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionContacts.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionContacts.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inspection_ID() As Integer
            Get
                Return CType(Me(Me.tableInspectionContacts.Inspection_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableInspectionContacts.Inspection_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactType() As String
            Get
                Return CType(Me(Me.tableInspectionContacts.ContactTypeColumn),String)
            End Get
            Set
                Me(Me.tableInspectionContacts.ContactTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionContacts.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'InspectionContacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionContacts.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tableInspectionContacts.CompanyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company' in table 'InspectionContacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInspectionContacts.CompanyColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
