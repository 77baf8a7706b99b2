' Typed row for the print items table, holding each item's section type, display name and
' ordering, print group and an optional print position. An item counts as selected exactly when
' PrintOrder holds a value. The Selected setter renumbers the other selected rows in the same
' PrintGroup, so no two share a position and removing one closes its gap. ShouldRender combines
' the row type, the selection state and the linked PrintsectionsRow's Expanded flag to decide
' whether the item is shown. The PrintSection and PrintItem fields are plain object references
' that no table column holds.
Namespace DAL


''' -----------------------------------------------------------------------------
''' Class Name  : DAL.PrintItemsRow
''' 
''' Description : Represents a row (item) in the "PrintItems" table.
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class PrintItemsRow
    Inherits Data.DataRow

    ''' <summary>
    ''' Owning section; ShouldRender reads its Expanded value for ChildItem rows, so it must be set
    ''' before those rows are asked whether to render.
    ''' </summary>
    Public PrintSection As PrintsectionsRow
    Public PrintItem As Interfaces.IPrintItem

#Region "Constructor / Destructor"

    ''' <summary>
    ''' Called by the table when it builds a row; after the base constructor runs, the row stores
    ''' itself in the table's DataRowColumn, so the row object is reachable through that column's
    ''' value.
    ''' </summary>
    Friend Sub New(ByVal builder As Data.DataRowBuilder)
        MyBase.New(builder)
        'Wire in circular reference to the row
        Me.Item(Table.DataRowColumn) = Me
    End Sub

#End Region

#Region " Properties "
    ''' <summary>
    ''' Casts the base table to the typed one so the typed column accessors used below resolve.
    ''' </summary>
    Public Overridable ReadOnly Property Table() As PrintItemsDataTable
        Get
            Return CType(MyBase.Table, PrintItemsDataTable)
        End Get
    End Property

    ''' <summary>
    ''' Only code in this assembly can change the section type; other callers can only read it.
    ''' </summary>
    Public Property PrintSectionType() As Integer
        Get
            Return CInt(Me(Table.PrintSectionTypeColumn))
        End Get
        Friend Set(ByVal Value As Integer)
            Me(Table.PrintSectionTypeColumn) = Value
        End Set
    End Property

    Public Property DisplayName() As String
        Get
            Return CStr(Me(Table.DisplayNameColumn))
        End Get
        Set(ByVal Value As String)
            Me(Table.DisplayNameColumn) = Value
        End Set
    End Property

    Public Property DisplayOrder() As Integer
        Get
            Return CInt(Me(Table.DisplayOrderColumn))
        End Get
        Set(ByVal Value As Integer)
            Me(Table.DisplayOrderColumn) = Value
        End Set
    End Property

    Public Property DisplaySubOrder() As Integer
        Get
            Return CInt(Me(Table.DisplaySubOrderColumn))
        End Get
        Set(ByVal Value As Integer)
            Me(Table.DisplaySubOrderColumn) = Value
        End Set
    End Property

    Public Property PrintGroup() As Integer
        Get
            Return CInt(Me(Table.PrintGroupColumn))
        End Get
        Set(ByVal Value As Integer)
            Me(Table.PrintGroupColumn) = Value
        End Set
    End Property

    ''' <summary>
    ''' A null column means the item is not selected; the getter maps DBNull to Nothing and the
    ''' setter maps Nothing back to DBNull.
    ''' </summary>
    Public Property PrintOrder() As Integer?
        Get
            If Me(Table.PrintOrderColumn) Is DBNull.Value Then
                Return Nothing
            End If
            
            If Me(Table.PrintOrderColumn) Is Nothing Then
                Return Nothing
            Else
                Return CType(Me(Table.PrintOrderColumn), Integer?)
            End If
        End Get
        Set(ByVal Value As Integer?)
            If Value Is Nothing Then
                Me(Table.PrintOrderColumn) = DBNull.Value
            Else
                Me(Table.PrintOrderColumn) = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as the enum's integer value in RowTypeColumn and cast back on read.
    ''' </summary>
    Public Property PrintItemRowType() As Enums.PrintItemRowType
        Get
            Return CType(Me(Table.RowTypeColumn), Enums.PrintItemRowType)
        End Get
        Set(ByVal Value As Enums.PrintItemRowType)
            Me(Table.RowTypeColumn) = Value
        End Set
    End Property

    ''' <summary>
    ''' Section headers show only while unselected, nodes always show, and child items show only
    ''' while unselected and while their section is expanded; any other row type falls out of the
    ''' Select Case and yields False, the default Boolean result.
    ''' </summary>
    Public ReadOnly Property ShouldRender() As Boolean
        Get
            Select Case Me.PrintItemRowType
                Case Printing.Enums.PrintItemRowType.PrintSection
                    Return Not Me.Selected
                Case Printing.Enums.PrintItemRowType.Node
                    Return True
                Case Printing.Enums.PrintItemRowType.ChildItem
                    If Me.Selected OrElse Not Me.PrintSection.Expanded.Value Then
                        Return False
                    Else
                        Return True
                    End If
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Node rows can't be selected, and the Selected setter ignores any attempt to select them.
    ''' </summary>
    Public ReadOnly Property CanSelect() As Boolean
        Get
            Return (Me.PrintItemRowType <> Printing.Enums.PrintItemRowType.Node)
        End Get
    End Property

    ''' <summary>
    ''' Selection has no column of its own: a row is selected exactly when it has a print order.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return Me.PrintOrder.HasValue
        End Get
        Set(ByVal Value As Boolean)
            ' Setting the current value again does nothing, so the renumbering below runs only on
            ' a real change.
            If Me.Selected = Value Then Exit Property
            If Not Me.CanSelect Then Exit Property

            If Value Then
                ' The new position may fall among existing ones, so every selected row in the same
                ' group at or above it moves up one; this row is skipped because it has no
                ' PrintOrder yet. Example: orders 1, 2, 3 with next order 2 become 1, 3, 4, and
                ' this row takes 2.
                Dim nextPrintOrder As Integer = Me.Table.GetNextPrintOrder(Me)

                For Each otherRow As PrintItemsRow In Me.Table.Rows
                    If otherRow.PrintOrder.HasValue AndAlso otherRow.PrintGroup = Me.PrintGroup Then
                        If otherRow.PrintOrder.Value >= nextPrintOrder Then
                            otherRow.PrintOrder = otherRow.PrintOrder.Value + 1
                        End If
                    End If
                Next

                Me.PrintOrder = nextPrintOrder
            Else
                ' Clearing this row's order before the loop keeps it out of the shift; later rows
                ' in the group move down one, so orders 1, 2, 3 with the row at 2 deselected leave
                ' 1 and 2.
                Dim selectedPrintOrder As Integer = Me.PrintOrder.Value
                Me.PrintOrder = Nothing

                For Each otherRow As PrintItemsRow In Me.Table.Rows
                    If otherRow.PrintOrder.HasValue AndAlso otherRow.PrintGroup = Me.PrintGroup Then
                        If otherRow.PrintOrder.Value >= selectedPrintOrder Then
                            otherRow.PrintOrder = otherRow.PrintOrder.Value - 1
                        End If
                    End If
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Locking is derived from PrintGroup rather than stored, and PrintGroup also scopes the
    ''' renumbering in Selected.
    ''' </summary>
    Public ReadOnly Property IsLocked() As Boolean
        Get
            Return Me.PrintGroup <> 0
        End Get
    End Property
#End Region

#Region "Overridables"
    
    ''' <summary>
    ''' Controls that display items through ToString show the display name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return DisplayName
    End Function

#End Region

End Class

End Namespace
