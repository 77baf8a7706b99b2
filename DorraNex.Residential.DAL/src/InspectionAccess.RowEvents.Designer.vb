Option Strict Off
Option Explicit On

' The row-change delegates and event arguments of InspectionAccess's tables, and the SelectedNarratives row,
' as LibraryAccess.PictureToSelectedNarrativeRows.Designer.vb and LibraryAccess.RowEvents.Designer.vb have them for LibraryAccess.
Partial Public Class InspectionAccess
    Public Delegate Sub InspectionSectionsRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionSectionsRowChangeEvent)
    Public Delegate Sub InspectionCategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionCategoriesRowChangeEvent)
    Public Delegate Sub InspectionComponentsRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionComponentsRowChangeEvent)
    Public Delegate Sub InspectionNarrativesRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionNarrativesRowChangeEvent)
    Public Delegate Sub InspectionNarrativePicturesRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionNarrativePicturesRowChangeEvent)
    Public Delegate Sub InspectionNarrativePictureThumbnailsRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionNarrativePictureThumbnailsRowChangeEvent)
    Public Delegate Sub InspectionsRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionsRowChangeEvent)
    Public Delegate Sub InspectionItemBranchRowChangeEventHandler(ByVal sender As Object, ByVal e As InspectionItemBranchRowChangeEvent)
    Public Delegate Sub SelectedNarrativesRowChangeEventHandler(ByVal sender As Object, ByVal e As SelectedNarrativesRowChangeEvent)

    Public Class InspectionSectionsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionSectionsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionSectionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionSectionsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class InspectionCategoriesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionCategoriesRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionCategoriesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionCategoriesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class InspectionComponentsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionComponentsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionComponentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionComponentsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class InspectionNarrativesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionNarrativesRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionNarrativesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionNarrativesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class InspectionNarrativePicturesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionNarrativePicturesRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionNarrativePicturesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionNarrativePicturesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class InspectionNarrativePictureThumbnailsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionNarrativePictureThumbnailsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionNarrativePictureThumbnailsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionNarrativePictureThumbnailsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class InspectionsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionsRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class InspectionItemBranchRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InspectionItemBranchRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As InspectionItemBranchRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As InspectionItemBranchRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class SelectedNarrativesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SelectedNarrativesRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As SelectedNarrativesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SelectedNarrativesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class SelectedNarrativesRow
        Inherits Global.System.Data.DataRow

        Private tableSelectedNarratives As SelectedNarrativesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSelectedNarratives = CType(Me.Table, SelectedNarrativesDataTable)
        End Sub

        Public Property Section_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Section_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Section_IDColumn) = value
            End Set
        End Property

        Public Property Section_Name() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Section_NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Section_NameColumn) = value
            End Set
        End Property

        Public Property Category_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Category_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Category_IDColumn) = value
            End Set
        End Property

        Public Property Category_Name() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Category_NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Category_NameColumn) = value
            End Set
        End Property

        Public Property Component_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Component_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Component_IDColumn) = value
            End Set
        End Property

        Public Property Component_Name() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Component_NameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Component_NameColumn) = value
            End Set
        End Property

        Public Property Narrative_ID() As Integer
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSelectedNarratives.Narrative_IDColumn) = value
            End Set
        End Property

        Public Property Narrative_Summary() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_SummaryColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Narrative_SummaryColumn) = value
            End Set
        End Property

        Public Property Narrative_FullText() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_FullTextColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Narrative_FullTextColumn) = value
            End Set
        End Property

        Public Property Narrative_Type() As String
            Get
                Return CType(Me(Me.tableSelectedNarratives.Narrative_TypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableSelectedNarratives.Narrative_TypeColumn) = value
            End Set
        End Property
    End Class
End Class
