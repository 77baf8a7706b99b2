' Shows the table's ordered print items in an owner-drawn list box and lets the user reorder them
' with up and down toolbar buttons or by dragging rows. The list is bound to the table's
' SelectedItems view, so it holds only rows that have a print order, sorted by group and then by
' order. Every reorder goes through CanMoveRow and then MoveRow, which rewrites PrintOrder values
' in the table. The view then re-sorts itself, and MoveRow reselects the moved row. Selection
' changes refresh the toolbar buttons and raise SelectedPrintItemChanged.
Imports System.ComponentModel
Imports DorraNex.Common.Printing.DAL

Namespace Controls
Public Class PrintItemsList

#Region " Constructor "
    Public Sub New()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.DoubleBuffered = True

        InitializeComponent()
        BriroZo.Utils.UI.Toolbars.MakeControlToolbar(MainToolStrip)
    End Sub
#End Region
#Region " Toolbar "
    Private Sub MainToolStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainToolStrip.ItemClicked
        ' SelectedIndex is -1 when nothing is selected, and CanMoveRow then refuses the move, so a
        ' click does nothing.
        Dim idx As Integer = lbMain.SelectedIndex

        Select Case True
            Case e.ClickedItem Is toolMoveUp
                Me.MoveRow(idx, idx - 1)
            Case e.ClickedItem Is toolMoveDown
                Me.MoveRow(idx, idx + 1)
        End Select
    End Sub

    Private Sub lbMain_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lbMain.DrawItem
        ' Painting is handed to PrintItemRenderer in its Selected mode; DrawItem only fires when
        ' the list box uses an owner-draw mode.
        PrintItemRenderer.DrawItem(CType(sender, ListBox), e, PrintItemRenderer.RenderMode.Selected)
    End Sub

    Private Sub lbMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbMain.SelectedIndexChanged
        ' The buttons are re-evaluated on every selection change, including the reselection
        ' MoveRow makes after a move.
        UpdateToolbar(lbMain.SelectedIndex)
        OnSelectedPrintItemChanged(SelectedItem)
    End Sub

    Private Sub lbMain_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbMain.MouseDoubleClick
        ' Double-clicking clears the Selected flag on the current row; the Nothing check covers a
        ' double-click when no row is selected.
        If Me.SelectedItem IsNot Nothing Then Me.SelectedItem.Selected = False
    End Sub
#End Region
#Region " Drag & Drop "
    Private Sub rdhMain_GetRowIndex(ByVal sender As Object, ByVal e As BriroZo.Components.RowDragHelper.GetRowIndexEventArgs) Handles rdhMain.GetRowIndex
        ' IndexFromPoint returns -1 when the point is not over any item, and that case is reported
        ' to the drag helper as no row rather than as -1.
        Dim idx As Integer = lbMain.IndexFromPoint(e.Point)

        If idx = -1 Then
            e.RowIndex = Nothing
        Else
            e.RowIndex = idx
        End If
    End Sub

    Private Sub rdhMain_RowDragStart(ByVal sender As Object, ByVal e As BriroZo.Components.RowDragHelper.RowDragHelperEventArgs) Handles rdhMain.RowDragStart
        ' The toolbar reflects the dragged row from the moment the drag starts, before the list
        ' selection changes.
        UpdateToolbar(e.StartIndex)
    End Sub

    Private Sub rdhMain_RowDragging(ByVal sender As Object, ByVal e As BriroZo.Components.RowDragHelper.RowDragHelperEventArgs) Handles rdhMain.RowDragging
        If e.EndIndex.HasValue Then
            ' MoveRow returns False for a refused target, such as a row in another print group, so
            ' the drag helper is reset only after a move that actually happened.
            If MoveRow(e.StartIndex, e.EndIndex.Value) Then
                rdhMain.ResetDrag()
            End If
        End If
    End Sub

#End Region

#Region " Gutless "
    ''' <summary>
    ''' Each button is enabled only when CanMoveRow allows a move to the neighbouring index, so the
    ''' first row of a group cannot go up into the previous group.
    ''' </summary>
    Private Sub UpdateToolbar(ByVal I As Integer)
        toolMoveUp.Enabled = CanMoveRow(I, I - 1)
        toolMoveDown.Enabled = CanMoveRow(I, I + 1)
    End Sub
#End Region
#Region " PrintItems "
    Private _PrintItems As PrintItemsDataTable
    <Browsable(False)> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property PrintItems() As PrintItemsDataTable
        Get
            Return _PrintItems
        End Get
        Set(ByVal Value As PrintItemsDataTable)
            ' The list shows the SelectedItems view rather than the whole table, so rows with a
            ' null PrintOrder are never listed; Value must not be Nothing because its view is read
            ' at once.
            _PrintItems = Value
            With lbMain
                .DataSource = _PrintItems.SelectedItems
                .DisplayMember = "DisplayName"
            End With
        End Set
    End Property
#End Region

    ' // Summary:
    ' //     Occurs when the property System.Windows.Forms.ListBox.SelectedItem or System.Windows.Forms.ListBox.SelectedIndex
    ' //     has changed.
    Public Event SelectedPrintItemChanged(ByVal sender As Object, ByVal e As PrintItemEventArgs)
    ''' <summary>
    ''' Passes Nothing as the print item when the list has no selection.
    ''' </summary>
    Protected Sub OnSelectedPrintItemChanged(ByVal PrintItem As DorraNex.Common.Printing.DAL.PrintItemsRow)
        RaiseEvent SelectedPrintItemChanged(Me, New PrintItemEventArgs(PrintItem))
    End Sub

#Region " SelectedItem "
    <Browsable(False)> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedItem() As DAL.PrintItemsRow
        Get
            If lbMain.SelectedItem Is Nothing Then
                Return Nothing
            Else
                ' List items are DataRowView wrappers from the bound view, so the underlying row
                ' is unwrapped and cast to PrintItemsRow.
                Return DirectCast(DirectCast(lbMain.SelectedItem, DataRowView).Row, DAL.PrintItemsRow)
            End If
        End Get
        Set(ByVal Value As DAL.PrintItemsRow)
            ' Value is matched by reference against the rows behind the list items. A listed row
            ' whose ShouldRender is False leaves the selection unchanged without error. A row that
            ' is not in the list, such as one with a null PrintOrder, throws.
            Dim drv As DataRowView
            For Each drv In lbMain.Items
                If drv.Row Is Value Then
                    If Value.ShouldRender Then lbMain.SelectedItem = drv
                    Return
                End If
            Next
            Throw New Exception("Item not found in list")
        End Set
    End Property
#End Region

    <Browsable(False)> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Count() As Integer
        Get
            ' Counts items in the bound view, not rows in the whole table.
            Return lbMain.Items.Count
        End Get
    End Property

    <Browsable(False)> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Default Public ReadOnly Property Item(ByVal Index As Integer) As DAL.PrintItemsRow
        Get
            ' Index follows the list's display order (group, then print order), which matches the
            ' indices used by MoveRow and CanMoveRow.
            Return DirectCast(DirectCast(lbMain.Items(Index), DataRowView).Row, DAL.PrintItemsRow)
        End Get
    End Property

#Region " Move a row "
    ''' <summary>
    ''' Moves the row at FromIndex to the position of the row at ToIndex by renumbering PrintOrder.
    ''' The moved row takes ToOrder, and each row in the same group with an order between the two
    ''' shifts one step toward FromOrder. Example: moving order 2 to order 4 gives Dir -1, so orders
    ''' 3 and 4 become 2 and 3 and the moved row becomes 4. Moving 4 to 2 gives Dir +1, so 2 and 3
    ''' become 3 and 4.
    ''' </summary>
    Private Function MoveRow(ByVal FromIndex As Integer, ByVal ToIndex As Integer) As Boolean
        ' Exit if we cant update the rows
        If Not CanMoveRow(FromIndex, ToIndex) Then Return False

        ' Setup the row details
        Dim FromRow As DAL.PrintItemsRow = Item(FromIndex)
        Dim ToRow As DAL.PrintItemsRow = Item(ToIndex)
        Dim GroupID As Integer = FromRow.PrintGroup
        Dim FromOrder As Integer = FromRow.PrintOrder.Value
        Dim ToOrder As Integer = ToRow.PrintOrder.Value
        Dim Dir As Integer = Math.Sign(FromOrder - ToOrder) ' Flag for moving up or down

        ' The loop walks the table's Rows collection, whose order is not affected when the bound
        ' view re-sorts during the renumbering.
        For Each PrintItem As DAL.PrintItemsRow In PrintItems.Rows
            Select Case True

                Case (PrintItem.PrintGroup <> GroupID OrElse _
                      (Not PrintItem.PrintOrder.HasValue) OrElse _
                      (PrintItem.PrintOrder.Value < [Math].Min(FromOrder, ToOrder)) OrElse _
                      (PrintItem.PrintOrder.Value > [Math].Max(FromOrder, ToOrder)))
                    ' Row was not in the group, null print order, or not in the range of rows being moved: do nothing.

                Case (PrintItem.PrintOrder.Value = FromOrder)
                    ' Set the moved item to the destination
                    PrintItem.PrintOrder = ToOrder

                Case Else
                    ' All other rows move down (or up) by 1
                    PrintItem.PrintOrder = PrintItem.PrintOrder.Value + Dir

            End Select
        Next PrintItem
        ' After renumbering, the view has re-sorted and the moved row sits at ToIndex; selecting
        ' it keeps it highlighted and refreshes the toolbar through SelectedIndexChanged.
        lbMain.SelectedIndex = ToIndex

        Return True
    End Function

    ''' <summary>
    ''' The empty cases fall through to the final Return False: same index, negative source, or a
    ''' target that is negative or past the last item. Otherwise the move is allowed only when both
    ''' rows share a print group.
    ''' </summary>
    Public Function CanMoveRow(ByVal FromIndex As Integer, ByVal ToIndex As Integer) As Boolean
        Select Case True
            Case FromIndex = ToIndex
            Case FromIndex < 0
            Case ToIndex >= lbMain.Items.Count
            Case ToIndex < 0
            Case Else
                ' Then see if they are in the same group
                Return (Me.Item(FromIndex).PrintGroup = Me.Item(ToIndex).PrintGroup)
        End Select
        Return False
    End Function

#End Region

End Class
End Namespace
