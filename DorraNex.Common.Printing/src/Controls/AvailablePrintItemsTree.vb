' A user control that lists the AvailableItems of a PrintItemsDataTable in an owner-drawn list box
' and makes it behave like a collapsible tree. Node rows carry a PrintSection whose Expanded flag
' is toggled by the toolbar, by mouse clicks, by double clicks and by keys. After each toggle,
' RefreshItems makes MeasureItem ask every row's ShouldRender again, and rows answering False get
' zero height. Selection changes update the description label and raise SelectedPrintItemChanged.
' PrintItems must be assigned before the list has any rows.
Imports DorraNex.Common.Printing.DAL
Imports DorraNex.Common.Printing.Enums
Imports System.ComponentModel
Imports BriroZo.Utils
Imports BriroZo.Enums

Namespace Controls
Public Class AvailablePrintItemsTree

    Public Event SelectedPrintItemChanged(ByVal sender As Object, ByVal e As PrintItemEventArgs)

    ''' <summary>
    ''' Set by MouseDown when the click landed in a node's expander strip, so that the double click
    ''' which may follow does not toggle the same node a second time.
    ''' </summary>
    Private IgnoreMouseDoubleClick As Boolean = False
    ''' <summary>
    ''' Backing table, Nothing until PrintItems is assigned. Count and Item read the list box rather
    ''' than this table.
    ''' </summary>
    Private _PrintItems As PrintItemsDataTable

    ''' <summary>
    ''' Called from lbMain_SelectedIndexChanged, with Nothing when the selection is cleared.
    ''' </summary>
    Protected Sub OnSelectedPrintItemChanged(ByVal PrintItem As PrintItemsRow)
        RaiseEvent SelectedPrintItemChanged(Me, New PrintItemEventArgs(PrintItem))
    End Sub

    Public Sub New()
        MyBase.New()
        DoubleBuffered = True
        InitializeComponent()
        UI.Toolbars.MakeControlToolbar(MainToolStrip)
    End Sub

    ''' <summary>
    ''' Forwards Text to the group box caption and exposes it in the designer so the caption is
    ''' serialized.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return grpMain.Text
        End Get
        Set(ByVal value As String)
            grpMain.Text = value
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Always), Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property PrintItems() As PrintItemsDataTable
        Get
            Return _PrintItems
        End Get
        Set(ByVal value As PrintItemsDataTable)
            ' Value must not be Nothing, because AvailableItems is read from it at once to bind
            ' the list.
            _PrintItems = value

            With lbMain
                .DataSource = _PrintItems.AvailableItems
                .DisplayMember = "DisplayName"
            End With
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedItem() As PrintItemsRow
        Get
            With lbMain
                If .SelectedItem Is Nothing Then Return Nothing
                ' Bound items arrive as DataRowView wrappers, so the underlying Row is unwrapped
                ' to the typed row.
                Return DirectCast(DirectCast(.SelectedItem, DataRowView).Row, PrintItemsRow)
            End With
        End Get
        Set(ByVal value As PrintItemsRow)
            ' Matches by reference. A matching row whose ShouldRender is False leaves the
            ' selection unchanged without an error, and a row not in the list throws.
            For Each Item As DataRowView In lbMain.Items
                If Item.Row Is value Then
                    'This will cause the select event to fire, but it's ok since
                    'we're just selecting what gets selected
                    If value.ShouldRender Then lbMain.SelectedItem = Item
                    Return
                End If
            Next
            Throw New Exception("Item not found in list")
        End Set
    End Property

    ''' <summary>
    ''' Indexes the list box items, hidden rows included, so an index from lbMain maps straight to
    ''' its row. An index out of range throws from Items.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As PrintItemsRow
        Get
            Return DirectCast(DirectCast(lbMain.Items(Index), DataRowView).Row, PrintItemsRow)
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return lbMain.Items.Count
        End Get
    End Property

    Private Sub ExpandCollapseAllClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolExpandAll.Click, toolCollapseAll.Click
        ' One handler serves both buttons, and the sender decides whether nodes open or close.
        Dim Expand As Boolean = (sender Is toolExpandAll)
        Dim Item As PrintItemsRow
        For Each RowView As DataRowView In lbMain.Items
            Item = RowView.Row
            'Don't expand the child sections
            If Item.PrintItemRowType = PrintItemRowType.Node Then
                Item.PrintSection.Expanded = Expand
            End If
        Next

        ' Re-measures every row so that heights follow the new Expanded states.
        lbMain.RefreshItems()
    End Sub

    Private Sub lbMain_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles lbMain.MeasureItem
        With e
            ' A zero height hides the row but keeps its index, so list indices still line up with
            ' Item(index).
            If Not Item(.Index).ShouldRender Then .ItemHeight = 0
        End With
    End Sub

    Private Sub lbMain_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles lbMain.DrawItem
        PrintItemRenderer.DrawItem(sender, e, PrintItemRenderer.RenderMode.Available)
    End Sub

    Private Sub lbMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbMain.SelectedIndexChanged
        If SelectedItem Is Nothing Then
            lblDescription.Text = String.Empty
            OnSelectedPrintItemChanged(Nothing)
            Return
        End If
        lblDescription.Text = SelectedItem.PrintSection.Description
        OnSelectedPrintItemChanged(SelectedItem)
    End Sub

    Private Sub lbMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbMain.MouseDown
        'We want to select the nearest item on mouse down
        Dim index As Integer = lbMain.IndexFromPoint(e.Location)
        ' IndexFromPoint returns -1 when no item lies under the point.
        If index <> -1 Then
            If index >= Count Then Exit Sub

            Dim Item As PrintItemsRow = Me.Item(index)

            'We also want to toggle expansion if we clicked on the [+] or [-] sign here
            'Use some arbitrary defined value for now...17 pixels or less
            'Also ignore double-clicking on the next mouse double click event
            If Item.PrintItemRowType = PrintItemRowType.Node AndAlso e.Location.X <= 16 Then
                IgnoreMouseDoubleClick = True
                Item.PrintSection.Expanded = Not Item.PrintSection.Expanded.Value
                lbMain.RefreshItems()
            Else
                IgnoreMouseDoubleClick = False
            End If

            ' Setting the index raises SelectedIndexChanged, which updates the label and the event
            ' listeners.
            lbMain.SelectedIndex = index
        End If
    End Sub
    Private Sub lbMain_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbMain.MouseDoubleClick
        'If it has sub-items, we want to toggle expansion
        If Not IgnoreMouseDoubleClick AndAlso SelectedItem IsNot Nothing Then
            If SelectedItem.PrintItemRowType = PrintItemRowType.Node Then
                With SelectedItem.PrintSection
                    .Expanded = Not .Expanded.Value
                End With
            Else
                ' On a leaf, a double click marks the row Selected instead of toggling anything.
                SelectedItem.Selected = True
            End If
            lbMain.RefreshItems()
        End If
    End Sub
    Private Sub lbMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lbMain.KeyDown
        ' Each key is marked handled up front so the list box does not also move the selection by
        ' itself. Only keys that reach Case Else are passed on unhandled.
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Space
                If SelectedItem Is Nothing Then Exit Select
                If SelectedItem.PrintItemRowType = PrintItemRowType.Node Then
                    With SelectedItem.PrintSection
                        .Expanded = Not SelectedItem.PrintSection.Expanded.Value
                    End With
                Else
                    ' Space on a leaf does nothing, and only Enter marks it Selected.
                    If e.KeyCode = Keys.Enter Then SelectedItem.Selected = True
                End If
            Case Keys.Left
                If SelectedItem Is Nothing Then Exit Select
                Select Case SelectedItem.PrintItemRowType
                    Case PrintItemRowType.Node
                        SelectedItem.PrintSection.Expanded = False
                    Case PrintItemRowType.Leaf
                        'Find the parent
                        For i As Integer = lbMain.SelectedIndex To 0 Step -1
                            If Me.Item(i).PrintItemRowType = PrintItemRowType.Node Then
                                lbMain.SelectedIndex = i
                                Exit Sub
                            End If
                        Next
                End Select
            Case Keys.Up
                SelectNext(DirectionEnum.Up)
            Case Keys.Right
                If SelectedItem Is Nothing Then Exit Select
                If SelectedItem.PrintItemRowType = PrintItemRowType.Node Then
                    SelectedItem.PrintSection.Expanded = True
                End If
            Case Keys.Down
                SelectNext(DirectionEnum.Down)

            Case Else
                e.Handled = False
        End Select
        ' Raises this control's own KeyDown, so handlers on the user control still see the key.
        MyBase.OnKeyDown(e)
        lbMain.RefreshItems()
    End Sub

    ''' <summary>
    ''' Moves to the nearest row whose ShouldRender is True, skipping zero-height rows. From index
    ''' 3, with 4 and 5 hidden and 6 shown, Down selects 6. If no such row exists, the selection
    ''' stays where it is. With nothing selected (index -1), Up does nothing and Down starts at row
    ''' 0.
    ''' </summary>
    Private Sub SelectNext(ByVal Direction As DirectionEnum)
        Select Case Direction
            Case DirectionEnum.Up
                For i As Integer = lbMain.SelectedIndex - 1 To 0 Step -1
                    If Item(i).ShouldRender Then
                        lbMain.SelectedIndex = i
                        Exit For
                    End If
                Next
            Case DirectionEnum.Down
                For i As Integer = lbMain.SelectedIndex + 1 To lbMain.Items.Count - 1
                    If Item(i).ShouldRender Then
                        lbMain.SelectedIndex = i
                        Exit For
                    End If
                Next
        End Select
    End Sub

End Class
End Namespace
