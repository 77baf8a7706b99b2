Option Compare Text

Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections

Namespace Controls
Public Class SmartList
    Inherits System.Windows.Forms.UserControl

    Private _UseSimpleAdd As Boolean = False
    Private _UseSimpleEdit As Boolean = False
    Private _UseSimpleDelete As UseSimpleDeleteEnum = UseSimpleDeleteEnum.DontUse

    ''' <summary>
    ''' The Normal or Strong value is passed on to SimpleDelete. DontUse keeps the built-in delete
    ''' from running at all.
    ''' </summary>
    Enum UseSimpleDeleteEnum
        DontUse = -1
        Normal = 0
        Strong = 1
    End Enum

#Region " Component Part "

#Region " Main Tools Toolbar Events "
    Public Event ToolClicked(ByRef sender As Object, ByRef e As ToolClickedEventArgs)
    Public Class ToolClickedEventArgs
        Inherits EventArgs

        ' Fields:
        Public ReadOnly Tool As ToolStripItem
        Public ReadOnly SmartList As SmartList
        Public Handled As Boolean = False
        ' Constructors:
        Public Sub New(ByVal Tool As ToolStripItem, ByVal SmartList As SmartList)
            Me.Tool = Tool
            Me.SmartList = SmartList
        End Sub

    End Class

    Protected Overridable Sub OnToolClicked(ByRef e As ToolClickedEventArgs)
        RaiseEvent ToolClicked(Me, e)
    End Sub
#End Region

#Region " Item Double Clicked Events "
    Public Event ItemDoubleClicked(ByRef sender As Object, ByRef e As ItemDoubleClickedEventArgs)
    Public Class ItemDoubleClickedEventArgs
        Inherits EventArgs
        Public ReadOnly SmartList As SmartList
        Public Handled As Boolean = False
        Public Sub New(ByVal SmartList As SmartList)
            Me.SmartList = SmartList
        End Sub
    End Class

    Protected Overridable Sub OnItemDoubleClicked(ByRef e As ItemDoubleClickedEventArgs)
        RaiseEvent ItemDoubleClicked(Me, e)
    End Sub
#End Region

#Region " Item Selected Events "
    Public Class ItemSelectedChangedEventArgs
        Inherits EventArgs
        Public ReadOnly SmartList As SmartList
        Public ReadOnly CurrentRow As DataRow

        Public Sub New(ByVal SmartList As SmartList)
            Me.SmartList = SmartList
            ' CurrentRow is read when the args are built, so a later change of row does not alter
            ' it.
            Me.CurrentRow = SmartList.Items.CurrentRow
        End Sub

    End Class
#End Region

#Region " SmartCell Events "
    Public Event BeforeCellClicked(ByRef sender As Object, ByRef e As SmartListCellCancelEventArgs)

    Public Class SmartListCellEventArgs
        Inherits EventArgs
        Public ReadOnly SmartList As SmartList
        Public ReadOnly DataRow As DataRow
        Public ReadOnly DataGridViewColumn As DataGridViewColumn

        Public Sub New(ByVal SmartList As SmartList, ByVal ColumnIndex As Integer)
            Me.SmartList = SmartList
            Me.DataRow = SmartList.Items.CurrentRow
            Me.DataGridViewColumn = SmartList.DataGridView.Columns(ColumnIndex)
        End Sub

    End Class

    Public Class SmartListCellCancelEventArgs
        Inherits SmartListCellEventArgs
        Public Cancel As Boolean = False

        Public Sub New(ByVal SmartList As SmartList, ByVal Col As Integer)
            MyBase.New(SmartList, Col)
        End Sub
    End Class

    Protected Overridable Sub OnBeforeCellClicked(ByVal e As SmartListCellCancelEventArgs)
        RaiseEvent BeforeCellClicked(Me, e)
    End Sub

    Public Event CellClicked(ByRef sender As Object, ByRef e As SmartListCellEventArgs)


    Protected Overridable Sub OnCellClicked(ByVal e As SmartListCellEventArgs)
        RaiseEvent CellClicked(Me, e)
    End Sub

#End Region

#Region " Events Used in the Designer "


#End Region

#End Region

#Region " Code Part "

#Region " Constructor "
    Private ReadOnly BackColorWhenEmptyDefault As Color = Color.FromArgb(240, 240, 240)
    Public Sub New()
        InitializeComponent()
        ' Created after InitializeComponent because the helper captures the grid at construction
        ' and hooks its mouse events.
        SLDH = New SmartListDragHelper(Me)
        ' _SmartListView is always Nothing at this point, so this runs the setter with Nothing and
        ' applies the default view.
        If _SmartListView Is Nothing Then
            SmartListView = Nothing
        End If
        ' Captured after InitializeComponent, so the header style the designer built becomes the
        ' baseline. ShouldSerializeHeaderStyle and ResetHeaderStyle use it.
        DefaultHeaderStyle = Me.HeaderStyle
        BriroZo.Utils.UI.Toolbars.MakeControlToolbar(Me.MainToolStrip)
        ' Matches the DefaultValue(False) on AutoGenerateColumns, so columns come only from the
        ' view and not from the bound data.
        Me.AutoGenerateColumns = False
        UpdateUI()
    End Sub

#End Region

#Region " Public Members "

#Region " Properties "
    Private _ReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return CBool(_ReadOnly)
        End Get
        Set(ByVal Value As Boolean)
            _ReadOnly = Value
            ' ReadOnly and ToolStripVisible both set the toolbar's visibility, so whichever was
            ' set last wins.
            Me.MainToolStrip.Visible = Not Me._ReadOnly
        End Set
    End Property
    Public ReadOnly Property DataGridView() As DataGridView
        Get
            Return _DataGridView
        End Get
    End Property

    Private _HeaderVisible As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property HeaderVisible() As Boolean
        Get
            Return _HeaderVisible
        End Get
        Set(ByVal Value As Boolean)
            _HeaderVisible = Value
            MainHeaderStrip.Visible = Me._HeaderVisible
        End Set
    End Property

    Private DefaultHeaderStyle As BriroZo.Controls.HeaderStrip.HeaderStyleEnum

    Public Property HeaderStyle() As BriroZo.Controls.HeaderStrip.HeaderStyleEnum
        Get
            Return Me.MainHeaderStrip.HeaderStyle
        End Get
        Set(ByVal Value As BriroZo.Controls.HeaderStrip.HeaderStyleEnum)
            Me.MainHeaderStrip.HeaderStyle = Value
        End Set
    End Property

    Private Function ShouldSerializeHeaderStyle() As Boolean
        Return Me.MainHeaderStrip.HeaderStyle <> Me.DefaultHeaderStyle
    End Function

    Public Sub ResetHeaderStyle()
        Me.MainHeaderStrip.HeaderStyle = Me.DefaultHeaderStyle
    End Sub

    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return Me.tslText.Text
        End Get
        Set(ByVal Value As String)
            Me.tslText.Text = Value
        End Set
    End Property

    Private WithEvents _Items As DAL.Collections.IVCollectionBase = Nothing

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(CType(-1, System.ComponentModel.EditorBrowsableState)), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Items() As DAL.Collections.IVCollectionBase
        Get
            Return _Items
        End Get
        Set(ByVal Value As DAL.Collections.IVCollectionBase)
            ' Assigning the same collection again neither rebinds the grid nor refreshes the
            ' toolbar.
            If _Items Is Value Then Exit Property
            _Items = Value
            Me.DataGridView.DataSource = _Items
            UpdateUI()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
    Public Property AutoGenerateColumns() As Boolean
        Get
            Return Me.DataGridView.AutoGenerateColumns
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGridView.AutoGenerateColumns = Value
        End Set
    End Property

    Private _BackColorWhenEmpty As Color = BackColorWhenEmptyDefault
    Public Property BackColorWhenEmpty() As Color
        Get
            Return _BackColorWhenEmpty
        End Get
        Set(ByVal Value As Color)
            If _BackColorWhenEmpty.Equals(Value) Then Exit Property
            _BackColorWhenEmpty = Value
            Me.UpdateUI()
        End Set
    End Property

    Private Function ShouldSerializeBackColorWhenEmpty() As Boolean
        Return Not _BackColorWhenEmpty.Equals(BackColorWhenEmptyDefault)
    End Function

    Public Sub ResetBackColorWhenEmpty()
        ' Reset goes through the property so that UpdateUI repaints the background.
        Me.BackColorWhenEmpty = BackColorWhenEmptyDefault
    End Sub

    Private _ToolStripVisible As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ToolStripVisible() As Boolean
        Get
            Return _ToolStripVisible
        End Get
        Set(ByVal Value As Boolean)
            _ToolStripVisible = Value
            Me.MainToolStrip.Visible = Me._ToolStripVisible
        End Set
    End Property

    Private _AlwaysHideNewButton As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AlwaysHideNewButton() As Boolean
        Get
            Return Me._AlwaysHideNewButton
        End Get
        Set(ByVal Value As Boolean)
            Me._AlwaysHideNewButton = Value
            ' The AlwaysHide setters combine with AllowEdit, so a hide flag cannot show a button
            ' that AllowEdit has hidden.
            Me.toolNew.Visible = Me._AllowEdit And Not Me._AlwaysHideNewButton
        End Set
    End Property

    Private _AlwaysHideEditButton As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AlwaysHideEditButton() As Boolean
        Get
            Return Me._AlwaysHideEditButton
        End Get
        Set(ByVal Value As Boolean)
            Me._AlwaysHideEditButton = Value
            Me.toolEdit.Visible = Me._AllowEdit And Not Me._AlwaysHideEditButton
        End Set
    End Property

    Private _AlwaysHideDeleteButton As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AlwaysHideDeleteButton() As Boolean
        Get
            Return Me._AlwaysHideDeleteButton
        End Get
        Set(ByVal Value As Boolean)
            Me._AlwaysHideDeleteButton = Value
            Me.toolDelete.Visible = Me._AllowEdit And Not Me._AlwaysHideDeleteButton
        End Set
    End Property

    Private _AllowEdit As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowEdit() As Boolean
        Get
            Return CBool(Me._AllowEdit)
        End Get
        Set(ByVal Value As Boolean)
            Me._AllowEdit = Value
            Me.toolNew.Visible = Me._AllowEdit
            Me.toolEdit.Visible = Me._AllowEdit And Not Me._AlwaysHideEditButton
            Me.toolDelete.Visible = Me._AllowEdit
            AllowEditSeparator()
        End Set
    End Property


    Private _AlwaysHideMove As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AlwaysHideMove() As Boolean
        Get
            Return Me._AlwaysHideMove
        End Get
        Set(ByVal Value As Boolean)
            Me._AlwaysHideMove = Value
            Me.toolMove.Visible = _AllowMoveCopy And Not _AlwaysHideMove
        End Set
    End Property

    Private _AlwaysHideCopy As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AlwaysHideCopy() As Boolean
        Get
            Return Me._AlwaysHideCopy
        End Get
        Set(ByVal Value As Boolean)
            Me._AlwaysHideCopy = Value
            Me.toolCopy.Visible = _AllowMoveCopy And Not _AlwaysHideCopy
        End Set
    End Property


    Private _AllowMoveCopy As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowMoveCopy() As Boolean
        Get
            Return Me._AllowMoveCopy
        End Get
        Set(ByVal Value As Boolean)
            Me._AllowMoveCopy = Value
            Me.toolMoveCopy.Visible = Me._AllowMoveCopy
            AllowEditSeparator()
        End Set
    End Property

    Private _AllowReorder As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowReorder() As Boolean
        Get
            Return _AllowReorder
        End Get
        Set(ByVal Value As Boolean)
            _AllowReorder = Value
            toolMoveUp.Visible = _AllowReorder
            toolMoveDown.Visible = _AllowReorder
            ' Turning reordering off also disables drag reordering, not just the two buttons.
            SLDH.Enabled = _AllowReorder
        End Set
    End Property

    Private _ShowExpand As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowExpand() As Boolean
        Get
            Return CBool(Me._ShowExpand)
        End Get
        Set(ByVal Value As Boolean)
            Me._ShowExpand = Value
            Me.toolExpand.Visible = Me._ShowExpand
        End Set
    End Property

    Private _ShowInPlaceEditor As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property ShowInPlaceEditor() As Boolean
        Get
            Return Me._ShowInPlaceEditor
        End Get
        Set(ByVal Value As Boolean)
            Me._ShowInPlaceEditor = Value
            Me.toolShowInPlaceEditor.Visible = Me._ShowInPlaceEditor
        End Set
    End Property

    Private _SmartListView As SmartListView
    Public Property SmartListView() As SmartListView
        Get
            Return Me._SmartListView
        End Get
        Set(ByVal Value As SmartListView)
            Me._SmartListView = Value
            ' Nothing applies the default view. Any other value configures this list itself.
            If Me._SmartListView Is Nothing Then
                SmartListView.ApplyDefaultView(Me)
            Else
                Me._SmartListView.InitSmartList(Me)
            End If
        End Set
    End Property

    Public Sub ResetSmartListView()
        Me.SmartListView = Nothing
    End Sub

    ''' <summary>
    ''' The view is written to designer code only when one has been assigned.
    ''' </summary>
    Private Function ShouldSerializeSmartListView() As Boolean
        Return Not (Me._SmartListView Is Nothing)
    End Function


#End Region

#Region " Standard Button Tooltips "
    <ComponentModel.DefaultValue(False)> _
    Public Property UseSimpleAdd() As Boolean
        Get
            Return _UseSimpleAdd
        End Get
        Set(ByVal value As Boolean)
            _UseSimpleAdd = value
        End Set
    End Property

    <ComponentModel.DefaultValue(False)> _
    Public Property UseSimpleEdit() As Boolean
        Get
            Return _UseSimpleEdit
        End Get
        Set(ByVal value As Boolean)
            _UseSimpleEdit = value
        End Set
    End Property

    <ComponentModel.DefaultValue(GetType(UseSimpleDeleteEnum), "DontUse")> _
    Public Property UseSimpleDelete() As UseSimpleDeleteEnum
        Get
            Return _UseSimpleDelete
        End Get
        Set(ByVal value As UseSimpleDeleteEnum)
            _UseSimpleDelete = value
        End Set
    End Property
#End Region
#End Region

#Region " Public Columns Interface "

#End Region

#Region " Private Members "

#Region " Properties "


#Region "  Default Views "

#End Region

#End Region

#Region " Shared Methods "

    Private Function FindDataColumn(ByVal DataPropName As String) As Integer
        ' String.Equals is not affected by Option Compare Text, so this match is case-sensitive.
        ' The first matching column wins, and -1 means there is none.
        For Each Col As DataGridViewColumn In DataGridView.Columns
            If Col.DataPropertyName.Equals(DataPropName) Then Return Col.Index
        Next
        Return -1
    End Function

    Private Function ToggleSelected() As Boolean
        Dim Col As Columns.SelectedColumn = Nothing
        For Each iCol As DataGridViewColumn In DataGridView.Columns
            If TypeOf iCol Is Columns.SelectedColumn Then
                Col = iCol
                Exit For
            End If
        Next
        If Col Is Nothing Then Return False

        ' Flips the value in the first SelectedColumn found for the current row, then saves that
        ' row straight away. This needs a current row.
        _Items.CurrentRow(Col.DataPropertyName) = Not _Items.CurrentRow(Col.DataPropertyName)
        _Items.Save(_Items.CurrentRow)
        Return True
    End Function
#End Region

#Region " Manual UI Workings "
    Private Sub UpdateUI()
        Dim HasDataSource As Boolean = _Items IsNot Nothing AndAlso _Items.HasDataSource
        ' A Position of -1 means no current item, which disables Edit, Delete, Move/Copy and both
        ' reorder buttons.
        Dim HasCurrentItem As Boolean = HasDataSource AndAlso _Items.Position >= 0
        toolExpand.Enabled = HasDataSource
        toolNew.Enabled = HasDataSource
        toolEdit.Enabled = HasCurrentItem
        toolDelete.Enabled = HasCurrentItem
        toolMoveCopy.Enabled = HasCurrentItem
        toolMoveUp.Enabled = HasCurrentItem AndAlso _Items.Position > 0
        ' Up is disabled at the first row and Down at the last. For example, with Count 5 the
        ' positions run 0 to 4, so Down is disabled at 4.
        toolMoveDown.Enabled = HasCurrentItem AndAlso _Items.Position < _Items.Count - 1
        ' The grid shows BackColorWhenEmpty only when no data source is bound, not when a bound
        ' list has zero rows.
        DataGridView.BackgroundColor = IIf(HasDataSource, SystemColors.Window, _BackColorWhenEmpty)
    End Sub

    Private Sub AllowEditSeparator()
        ' The separator shows when either button group to its left is allowed.
        toolEditSeparator.Visible = Me.AllowEdit Or _AllowMoveCopy
    End Sub

    Private Sub ToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainHeaderStrip.ItemClicked, MainToolStrip.ItemClicked
        HandleToolItem(e.ClickedItem)
    End Sub

    Private Sub MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolMove.Click, toolCopy.Click
        HandleToolItem(CType(sender, ToolStripItem))
    End Sub

    Friend Sub HandleToolItem(ByVal Tool As ToolStripItem)
        Dim ToolArgs As New ToolClickedEventArgs(Tool, Me)
        OnToolClicked(ToolArgs)
        ' A subscriber that sets Handled stops all built-in handling, including the UpdateUI call
        ' at the end.
        If ToolArgs.Handled Then Exit Sub

        ' Clicking the Move/Copy button itself does nothing here. Its Move and Copy items arrive
        ' separately through MenuItem_Click.
        If TypeOf Tool Is ToolStripDropDownButton Then
            'Dropdowns used in Listview grabber
            Exit Sub
        End If

        ' The first true case wins. New, Edit and Delete without their Simple option, and Move and
        ' Copy, reach Case Else unless a subscriber handled them.
        Select Case True
            Case ToolArgs.Tool Is toolNew AndAlso Me._UseSimpleAdd
                SimpleAdd(ToolArgs.SmartList.Items, "Name")

            Case ToolArgs.Tool Is toolEdit AndAlso Me._UseSimpleEdit
                SimpleEdit(ToolArgs.SmartList.Items, "Name")

            Case ToolArgs.Tool Is toolDelete AndAlso Me._UseSimpleDelete <> UseSimpleDeleteEnum.DontUse
                SimpleDelete(ToolArgs.SmartList.Items, Me._UseSimpleDelete, "Name")

            Case ToolArgs.Tool Is toolExpand
                Forms.SmartListDialog.Display(Me)

            ' A click on the title label opens the enlarged list only when the Expand button is
            ' shown.
            Case ToolArgs.Tool Is tslText
                If toolExpand.Visible Then Forms.SmartListDialog.Display(Me)

            Case ToolArgs.Tool Is toolMoveUp
                _Items.MoveCurrentRow(BriroZo.Enums.MoveRowDirectionEnum.Up, True)

            Case ToolArgs.Tool Is toolMoveDown
                _Items.MoveCurrentRow(BriroZo.Enums.MoveRowDirectionEnum.Down, True)

            Case Else
                BriroZo.Utils.Development.NotYetActive(ToolArgs.Tool.Text)
        End Select
        UpdateUI()
    End Sub

#End Region

#Region " Cross-references "

    Private Sub _Items_CurrentIDChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Items.CurrentIDChanged
        UpdateUI()
    End Sub

    Private Sub DataReset(ByVal sender As Object, ByVal e As DAL.Collections.IVCollectionBase.DataChangedEventArgs) Handles _Items.DataChanged
        ' A DataChanged refreshes the toolbar only when it is a Reset or while CurrentIDChanged is
        ' suppressed. Other data changes leave button states as they were.
        If _Items.SuppressCurrentIDChanged OrElse e.DataChangeType = BriroZo.Enums.DataChangeTypeEnum.Reset Then
            UpdateUI()
        End If
    End Sub

    Private Sub SLDH_DragMoving(ByVal sender As Object, ByVal e As SmartListDragHelper.SmartListDragEventArgs) Handles SLDH.DragMoving
        UpdateUI()
    End Sub

    Private Sub SLDH_DragComplete(ByVal sender As Object, ByVal e As SmartListDragHelper.SmartListDragEventArgs) Handles SLDH.DragComplete
        UpdateUI()
    End Sub

    Private Sub _DataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _DataGridView.CellClick
        ' BeforeCellClicked and CellClicked get separate argument objects, so values set on the
        ' first do not reach CellClicked subscribers. Only Cancel is acted on.
        Dim CellArgs As New SmartListCellCancelEventArgs(Me, e.ColumnIndex)
        OnBeforeCellClicked(CellArgs)
        If CellArgs.Cancel Then Exit Sub
        OnCellClicked(New SmartListCellEventArgs(Me, e.ColumnIndex))
    End Sub

    Private Sub _DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _DataGridView.CellDoubleClick
        Dim DoubleClickArgs As New ItemDoubleClickedEventArgs(Me)
        OnItemDoubleClicked(DoubleClickArgs)
        ' Double-click has three steps, in order. Subscribers go first. If they do not handle it,
        ' a SelectedColumn value is toggled. Only when the grid has no such column does Edit run.
        ' Short-circuiting means nothing is toggled when a subscriber handled it.
        If Not DoubleClickArgs.Handled AndAlso Not ToggleSelected() Then
            HandleToolItem(toolEdit)
        End If
    End Sub

#Region " Drag and Drop Reorder "
    Private WithEvents SLDH As SmartListDragHelper

#Region " Drag Class & Events "
    Public Class SmartListDragHelper

        Public Event DragStart(ByVal sender As Object, ByVal e As SmartListDragEventArgs)
        Public Event DragMoving(ByVal sender As Object, ByVal e As SmartListDragEventArgs)
        Public Event DragComplete(ByVal sender As Object, ByVal e As SmartListDragEventArgs)

        Public Overridable Sub OnDragStart(ByVal e As SmartListDragEventArgs)
            RaiseEvent DragStart(Me, e)
        End Sub

        Public Overridable Sub OnDragMoving(ByVal e As SmartListDragEventArgs)
            RaiseEvent DragMoving(Me, e)
        End Sub

        Public Overridable Sub OnDragComplete(ByVal e As SmartListDragEventArgs)
            RaiseEvent DragComplete(Me, e)
        End Sub

        Public Class SmartListDragEventArgs
            Inherits EventArgs
            ''' <summary>
            ''' Nullable so that callers can tell a missing index apart. DragComplete carries the
            ''' last position the row reached.
            ''' </summary>
            Public ReadOnly RowIndex As Nullable(Of Integer)
            Public Sub New(ByVal RowIndex As Nullable(Of Integer))
                Me.RowIndex = RowIndex
            End Sub
        End Class

        Private WithEvents SmartList As SmartList
        Private WithEvents DataGridView As DataGridView
        Private _DataRow As DataRow
        Private _Enabled As Boolean = True
        Private MouseDownX As Integer
        Private FirstRowPos As Nullable(Of Integer)
        Private LastRowPos As Nullable(Of Integer)

        Public Sub New(ByRef SmartList As SmartList)
            Me.SmartList = SmartList
            DataGridView = SmartList.DataGridView
        End Sub

        <ComponentModel.DefaultValue(True)> _
        Public Property Enabled() As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal Value As Boolean)
                _Enabled = Value
            End Set
        End Property
        Public ReadOnly Property IsDragging() As Boolean
            Get
                Return Not (_DataRow Is Nothing)
            End Get
        End Property
        Private Sub DataGridView_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView.CellMouseDown
            If Not Me.Enabled Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            ' A press outside the rows, where RowIndex is negative, leaves _DataRow unset, so no
            ' drag begins. DragStart is still raised, carrying that negative index.
            If e.RowIndex >= 0 Then
                FirstRowPos = e.RowIndex
                MouseDownX = e.X
                _DataRow = SmartList.Items(FirstRowPos)
            End If
            LastRowPos = e.RowIndex
            OnDragStart(New SmartListDragEventArgs(LastRowPos))
        End Sub

        Private Sub DataGridView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView.MouseMove
            If Not Me.Enabled Then Exit Sub
            If Not IsDragging Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            ' The hit test uses the X from the press, not the current X, so sideways drift while
            ' dragging never loses the row. Only vertical movement picks the target.
            Dim HitTestInfo As DataGridView.HitTestInfo = DataGridView.HitTest(MouseDownX, e.Y)
            ' Any exception while moving the row is swallowed. The drag stays active, and MouseUp
            ' still saves and raises DragComplete.
            Try
                Dim NewPos As Integer
                Select Case True
                    Case HitTestInfo.RowIndex >= 0
                        ' This is called on every mouse move. MoveRow returns the row's new
                        ' position, which is compared below so that DragMoving fires only on a
                        ' change.
                        NewPos = SmartList.Items.MoveRow(_DataRow, HitTestInfo.RowIndex, False)
                    ' The pointer is outside every row. If it is above the bottom of the first
                    ' visible cell, the row moves up one, otherwise down one, so holding the
                    ' pointer past either edge keeps stepping the row.
                    Case e.Y < DataGridView.GetCellDisplayRectangle(DataGridView.FirstDisplayedCell.ColumnIndex, DataGridView.FirstDisplayedCell.RowIndex, False).Bottom
                        NewPos = SmartList.Items.MoveRow(_DataRow, BriroZo.Enums.MoveRowDirectionEnum.Up, False)
                    Case Else
                        NewPos = SmartList.Items.MoveRow(_DataRow, BriroZo.Enums.MoveRowDirectionEnum.Down, False)
                End Select
                ' LastRowPos can be Nothing or a negative index from the press, so the first move
                ' onto a row always raises DragMoving.
                If Not LastRowPos.Equals(NewPos) Then
                    LastRowPos = NewPos
                    OnDragMoving(New SmartListDragEventArgs(NewPos))
                End If
            Catch
                'Do nothing.  Complete later.
            End Try
        End Sub

        Private Sub DataGridView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView.MouseUp
            If Not Me.Enabled Then Exit Sub
            If Not IsDragging Then Exit Sub

            ' A drag saves the list at most once, here on release, and only when the dragged row
            ' ended at a position other than where the press began. A press and release on the
            ' same row writes nothing.
            If Not FirstRowPos.Equals(SmartList.Items.GetRowPosition(_DataRow)) Then
                SmartList.Items.Save()
            End If
            OnDragComplete(New SmartListDragEventArgs(LastRowPos))
            ' Clearing _DataRow is what ends the drag, because IsDragging tests it. FirstRowPos is
            ' not reset; the next press on a row overwrites it.
            _DataRow = Nothing
            LastRowPos = Nothing
        End Sub

    End Class
#End Region
#End Region

#End Region

#End Region

#End Region

End Class
End Namespace
