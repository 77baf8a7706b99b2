Option Compare Text
Option Strict Off
Option Explicit On

Imports BriroZo.DAL.VirtualColumns

Partial Public Class LibraryAccess
    Inherits Global.System.Data.DataSet

    Partial Public Class LibraryNarrativePicturesRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CompositeThumbnailData() As Byte()
            Get
                Return CType(Me(Me.tableLibraryNarrativePictures.CompositeThumbnailDataColumn), Byte())
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableLibraryNarrativePictures.CompositeThumbnailDataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PlacementType() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraryNarrativePictures.PlacementTypeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlacementType' in table 'LibraryNarrativePictures' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarrativePictures.PlacementTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAnnotationDataNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictures.AnnotationDataColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAnnotationDataNull()
            Me(Me.tableLibraryNarrativePictures.AnnotationDataColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCompositeImageDataNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictures.CompositeImageDataColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCompositeImageDataNull()
            Me(Me.tableLibraryNarrativePictures.CompositeImageDataColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryNarrativePictures.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPlacementTypeNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictures.PlacementTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPlacementTypeNull()
            Me(Me.tableLibraryNarrativePictures.PlacementTypeColumn) = Global.System.Convert.DBNull
        End Sub




        Public Property OriginalImage() As System.Drawing.Image 'Convenience property
            Get
                If _OriginalImage Is Nothing Then
                    _OriginalImage = BriroZo.Utils.GDI.CreateImageFromByteArray(OriginalImageData)
                End If
                Return _OriginalImage
            End Get
            Set(ByVal value As System.Drawing.Image)
                If value Is Nothing Then
                    Throw New ArgumentException("Value cannot be null")
                Else
                    _OriginalImage = value
                    OriginalImageData = BriroZo.Utils.GDI.CreateByteArrayFromImage(value, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End Set
        End Property

        Public Property CompositeImage() As System.Drawing.Image 'Convenience property
            Get
                If _CompositeImage Is Nothing AndAlso Not IsCompositeImageDataNull() Then
                    _CompositeImage = BriroZo.Utils.GDI.CreateImageFromByteArray(CompositeImageData)
                End If
                Return _CompositeImage
            End Get
            Set(ByVal value As System.Drawing.Image)
                If value Is Nothing Then
                    _CompositeImage = Nothing
                    SetCompositeImageDataNull()
                Else
                    _CompositeImage = value
                    CompositeImageData = BriroZo.Utils.GDI.CreateByteArrayFromImage(value, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End Set
        End Property

        Public Property CompositeThumbnail() As System.Drawing.Image ' Convenience property
            Get
                If _CompositeThumbnail Is Nothing Then
                    _CompositeThumbnail = BriroZo.Utils.GDI.CreateImageFromByteArray(CompositeThumbnailData)
                End If
                Return _CompositeThumbnail
            End Get
            Set(ByVal value As System.Drawing.Image)
                If value Is Nothing Then
                    Throw New ArgumentException("Value cannot be null")
                Else
                    _CompositeThumbnail = value
                    CompositeThumbnailData = BriroZo.Utils.GDI.CreateByteArrayFromImage(value, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Me.Caption
        End Function


    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class LibraryNarrativePictureThumbnailsRow
        Inherits Global.System.Data.DataRow

        Private tableLibraryNarrativePictureThumbnails As LibraryNarrativePictureThumbnailsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryNarrativePictureThumbnails = CType(Me.Table, LibraryNarrativePictureThumbnailsDataTable)
        End Sub


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarrativePictureThumbnails.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarrativePictureThumbnails.IDColumn) = value
            End Set
        End Property


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Caption() As String
            Get
                Return CType(Me(Me.tableLibraryNarrativePictureThumbnails.CaptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarrativePictureThumbnails.CaptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Sort() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarrativePictureThumbnails.SortColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarrativePictureThumbnails.SortColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CompositeThumbnailData() As Byte()
            Get
                Return CType(Me(Me.tableLibraryNarrativePictureThumbnails.CompositeThumbnailDataColumn), Byte())
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableLibraryNarrativePictureThumbnails.CompositeThumbnailDataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Parent_ID() As Integer
            Get
                Return CType(Me(Me.tableLibraryNarrativePictureThumbnails.Parent_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarrativePictureThumbnails.Parent_IDColumn) = value
            End Set
        End Property


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VirtualColumnsXML() As String
            Get
                If Me.IsVirtualColumnsXMLNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableLibraryNarrativePictureThumbnails.VirtualColumnsXMLColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryNarrativePictureThumbnails.VirtualColumnsXMLColumn) = value
            End Set
        End Property


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PlacementType() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraryNarrativePictureThumbnails.PlacementTypeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlacementType' in table 'LibraryNarrativePictureThumbnails' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryNarrativePictureThumbnails.PlacementTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVirtualColumnsXMLNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictureThumbnails.VirtualColumnsXMLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVirtualColumnsXMLNull()
            Me(Me.tableLibraryNarrativePictureThumbnails.VirtualColumnsXMLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPlacementTypeNull() As Boolean
            Return Me.IsNull(Me.tableLibraryNarrativePictureThumbnails.PlacementTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPlacementTypeNull()
            Me(Me.tableLibraryNarrativePictureThumbnails.PlacementTypeColumn) = Global.System.Convert.DBNull
        End Sub



        Friend _CompositeThumbnail As System.Drawing.Image

        Public ReadOnly Property CompositeThumbnail() As System.Drawing.Image ' Convenience property
            Get
                If _CompositeThumbnail Is Nothing Then
                    _CompositeThumbnail = BriroZo.Utils.GDI.CreateImageFromByteArray(CompositeThumbnailData)
                End If
                Return _CompositeThumbnail
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Caption
        End Function
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class LibraryItemBranchRow
        Inherits Global.System.Data.DataRow

        Private tableLibraryItemBranch As LibraryItemBranchDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLibraryItemBranch = CType(Me.Table, LibraryItemBranchDataTable)
        End Sub


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Library_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraryItemBranch.Library_IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Library_ID' in table 'LibraryItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryItemBranch.Library_IDColumn) = value
            End Set
        End Property


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Library_Name() As String
            Get
                If Me.IsLibrary_NameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableLibraryItemBranch.Library_NameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryItemBranch.Library_NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibrarySection_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraryItemBranch.LibrarySection_IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibrarySection_ID' in table 'LibraryItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryItemBranch.LibrarySection_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibrarySection_Name() As String
            Get
                If Me.IsLibrarySection_NameNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableLibraryItemBranch.LibrarySection_NameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryItemBranch.LibrarySection_NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibraryCategory_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraryItemBranch.LibraryCategory_IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryCategory_ID' in table 'LibraryItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryItemBranch.LibraryCategory_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibraryCategory_Name() As String
            Get
                If Me.IsLibraryCategory_NameNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableLibraryItemBranch.LibraryCategory_NameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryItemBranch.LibraryCategory_NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibraryComponent_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraryItemBranch.LibraryComponent_IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryComponent_ID' in table 'LibraryItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryItemBranch.LibraryComponent_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibraryComponent_Name() As String
            Get
                If Me.IsLibraryComponent_NameNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableLibraryItemBranch.LibraryComponent_NameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryItemBranch.LibraryComponent_NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibraryNarrative_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableLibraryItemBranch.LibraryNarrative_IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LibraryNarrative_ID' in table 'LibraryItemBranch' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableLibraryItemBranch.LibraryNarrative_IDColumn) = value
            End Set
        End Property


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LibraryNarrative_Summary() As String
            Get
                If Me.IsLibraryNarrative_SummaryNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableLibraryItemBranch.LibraryNarrative_SummaryColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableLibraryItemBranch.LibraryNarrative_SummaryColumn) = value
            End Set
        End Property


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibrary_IDNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.Library_IDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibrary_IDNull()
            Me(Me.tableLibraryItemBranch.Library_IDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibrary_NameNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.Library_NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibrary_NameNull()
            Me(Me.tableLibraryItemBranch.Library_NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibrarySection_IDNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibrarySection_IDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibrarySection_IDNull()
            Me(Me.tableLibraryItemBranch.LibrarySection_IDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibrarySection_NameNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibrarySection_NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibrarySection_NameNull()
            Me(Me.tableLibraryItemBranch.LibrarySection_NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibraryCategory_IDNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibraryCategory_IDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibraryCategory_IDNull()
            Me(Me.tableLibraryItemBranch.LibraryCategory_IDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibraryCategory_NameNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibraryCategory_NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibraryCategory_NameNull()
            Me(Me.tableLibraryItemBranch.LibraryCategory_NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibraryComponent_IDNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibraryComponent_IDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibraryComponent_IDNull()
            Me(Me.tableLibraryItemBranch.LibraryComponent_IDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibraryComponent_NameNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibraryComponent_NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibraryComponent_NameNull()
            Me(Me.tableLibraryItemBranch.LibraryComponent_NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibraryNarrative_IDNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibraryNarrative_IDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibraryNarrative_IDNull()
            Me(Me.tableLibraryItemBranch.LibraryNarrative_IDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLibraryNarrative_SummaryNull() As Boolean
            Return Me.IsNull(Me.tableLibraryItemBranch.LibraryNarrative_SummaryColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLibraryNarrative_SummaryNull()
            Me(Me.tableLibraryItemBranch.LibraryNarrative_SummaryColumn) = Global.System.Convert.DBNull
        End Sub


        Public Function Pivot() As DataTable
            Dim pivotTable As New DataTable

            With pivotTable
                With .Columns
                    .Add("Caption", GetType(String))
                    .Add("ID", GetType(Integer))
                    .Add("Value", GetType(String))
                End With

                With .Rows
                    .Add("Library:", Library_ID, Library_Name)
                    If Not IsLibrarySection_IDNull() Then
                        .Add("Section:", LibrarySection_ID, LibrarySection_Name)
                        If Not IsLibraryCategory_IDNull() Then
                            .Add("Category:", LibraryCategory_ID, LibraryCategory_Name)
                            If Not IsLibraryComponent_IDNull() Then
                                .Add("Component:", LibraryComponent_ID, LibraryComponent_Name)
                                If Not IsLibraryNarrative_IDNull() Then
                                    .Add("Narrative:", LibraryNarrative_ID, LibraryNarrative_Summary)
                                End If
                            End If
                        End If
                    End If
                End With
            End With
            Return pivotTable
        End Function
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class SelectedNarrativesRow
        Inherits Global.System.Data.DataRow

        Private tableSelectedNarratives As SelectedNarrativesDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSelectedNarratives = CType(Me.Table, SelectedNarrativesDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Section_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Section_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Section_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Section_Name() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Section_NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Section_NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Category_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Category_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Category_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Category_Name() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Category_NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Category_NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Component_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Component_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Component_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Component_Name() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Component_NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Component_NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Narrative_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Narrative_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Narrative_Summary() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_SummaryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Narrative_SummaryColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Narrative_FullText() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_FullTextColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Narrative_FullTextColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Narrative_Type() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_TypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Narrative_TypeColumn) = value
            End Set
        End Property

    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class LibrariesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As LibrariesRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As LibrariesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As LibrariesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class LibrarySectionsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As LibrarySectionsRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As LibrarySectionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As LibrarySectionsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class LibraryCategoriesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As LibraryCategoriesRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As LibraryCategoriesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As LibraryCategoriesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class LibraryComponentsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As LibraryComponentsRow

        Private eventAction As Global.System.Data.DataRowAction

    End Class

End Class
