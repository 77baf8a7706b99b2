' Wraps a grid, a header strip and a tool strip into one list control. The grid is bound either to
' a DAL collection, whose current row drives the tools, or to a file-based items collection, whose
' DataTable the grid shows. Every tool click enters HandleToolItem, which lets subscribers claim
' it, then runs the simple helpers, the expand dialog, the file-based Request methods or the DAL
' row moves, and normally ends in UpdateUI, which sets the button states. For file-based lists,
' _LastSelectedRow makes SelectedItemChanged fire once per real selection change. A nested helper
' drags DAL rows live and saves once on release.
Option Compare Text

Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections

Namespace Controls
Public Class SmartList
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These two flags are read only in HandleToolItem. When on, New and Edit call SimpleAdd or
    ''' SimpleEdit on the Name field, for either kind of collection, because those cases come before
    ''' the file-based route there. The Insert and Alt+Enter keys of a file-based list bypass them.
    ''' </summary>
    Private _UseSimpleAdd As Boolean = False
    Private _UseSimpleEdit As Boolean = False
    ''' <summary>
    ''' DontUse (-1) keeps the Delete button off the simple path. Normal or Strong is handed as is
    ''' to SimpleDelete, so any value other than -1 turns it on.
    ''' </summary>
    Private _UseSimpleDelete As UseSimpleDeleteEnum = UseSimpleDeleteEnum.DontUse

    Enum UseSimpleDeleteEnum
        DontUse = -1
        Normal = 0
        Strong = 1
    End Enum

#Region " Component Part "

#Region " Main Tools Toolbar Events "
    ''' <summary>
    ''' Raised before any built-in handling of a tool. A subscriber that sets Handled on the args
    ''' stops HandleToolItem there, so neither the default action nor UpdateUI runs.
    ''' </summary>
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

    ''' <summary>
    ''' Overridable, so a derived list can act before or around the event being raised.
    ''' </summary>
    Protected Overridable Sub OnToolClicked(ByRef e As ToolClickedEventArgs)
        RaiseEvent ToolClicked(Me, e)
    End Sub
#End Region

#Region " Item Double Clicked Events "
    ''' <summary>
    ''' Raised on a cell double-click, before the tick toggle and the Edit fallback. Handled set by
    ''' a subscriber skips both.
    ''' </summary>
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
    ''' <summary>
    ''' Both fields are read once, in the constructor, so a handler sees the row that was current
    ''' when the args were built, even if the selection moves later.
    ''' </summary>
    Public Class ItemSelectedChangedEventArgs
        Inherits EventArgs
        Public ReadOnly SmartList As SmartList
        Public ReadOnly CurrentRow As DataRow

        Public Sub New(ByVal SmartList As SmartList)
            Me.SmartList = SmartList
            Me.CurrentRow = SmartList.CurrentDataRow()
        End Sub

    End Class
#End Region

#Region " SmartCell Events "
    ''' <summary>
    ''' Raised first on every cell click. Setting Cancel on the args stops CellClicked and, for a
    ''' file-based list, the tick flip.
    ''' </summary>
    Public Event BeforeCellClicked(ByRef sender As Object, ByRef e As SmartListCellCancelEventArgs)

    Public Class SmartListCellEventArgs
        Inherits EventArgs
        Public ReadOnly SmartList As SmartList
        Public ReadOnly DataRow As DataRow
        Public ReadOnly DataGridViewColumn As DataGridViewColumn

        ''' <summary>
        ''' DataRow is the row current at the moment of the click and can be Nothing. A ColumnIndex
        ''' of -1, as for a row-header click, leaves DataGridViewColumn as Nothing.
        ''' </summary>
        Public Sub New(ByVal SmartList As SmartList, ByVal ColumnIndex As Integer)
            Me.SmartList = SmartList
            Me.DataRow = SmartList.CurrentDataRow()
            If ColumnIndex >= 0 Then Me.DataGridViewColumn = SmartList.DataGridView.Columns(ColumnIndex)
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
    ''' <summary>
    ''' Grey background shown while nothing is bound. It is also the baseline for
    ''' ShouldSerializeBackColorWhenEmpty and ResetBackColorWhenEmpty.
    ''' </summary>
    Private ReadOnly BackColorWhenEmptyDefault As Color = Color.FromArgb(240, 240, 240)
    Public Sub New()
        InitializeComponent()
        ' Its constructor reads DataGridView and hooks the grid's mouse events, so the helper is
        ' built after InitializeComponent.
        SLDH = New SmartListDragHelper(Me)
        ' The field is still Nothing here, so this always takes the setter's Nothing branch and
        ' applies the default view.
        If _SmartListView Is Nothing Then
            SmartListView = Nothing
        End If
        ' Captured after InitializeComponent, so ShouldSerializeHeaderStyle and ResetHeaderStyle
        ' compare against the style the strip was set up with.
        DefaultHeaderStyle = Me.HeaderStyle
        BriroZo.Utils.UI.Toolbars.MakeControlToolbar(Me.MainToolStrip)
        ' Columns come from the view or from ShowVisibleColumns, never from the data source's
        ' fields.
        Me.AutoGenerateColumns = False
        ' Sets the disabled buttons and grey background of the empty state before any collection
        ' is assigned.
        UpdateUI()
    End Sub

#End Region

#Region " Public Members "

#Region " Properties "
    Private _ReadOnly As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            _ReadOnly = Value
            ' ToolStripVisible writes the same Visible flag, so whichever of the two properties is
            ' set last decides whether the strip shows.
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

    ''' <summary>
    ''' Designer convention: HeaderStyle is written to designer code only when it differs from the
    ''' captured default.
    ''' </summary>
    Private Function ShouldSerializeHeaderStyle() As Boolean
        Return Me.MainHeaderStrip.HeaderStyle <> Me.DefaultHeaderStyle
    End Function

    Public Sub ResetHeaderStyle()
        Me.MainHeaderStrip.HeaderStyle = Me.DefaultHeaderStyle
    End Sub

    ''' <summary>
    ''' The control's Text is the tool strip label tslText. These attributes make the override show
    ''' and serialise in the designer.
    ''' </summary>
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

    ''' <summary>
    ''' Declared WithEvents, so reassigning the field in the Items setter moves the
    ''' CurrentIDChanged, DataSourceChanged and DataChanged handlers from the old collection to the
    ''' new one.
    ''' </summary>
    Private WithEvents _Items As DAL.Collections.IVCollectionBase = Nothing
    ' The Commercial lists (DorraNex.Commercial.Desktop, DorraNex.Common.Controls' RichTextItemsManager) show a file-based collection instead.
    Private _ItemsCollection As Objects.IVBaseItemsCollection = Nothing

    ''' <summary>
    ''' A DAL.Collections.IVCollectionBase (Residential), or an Objects.IVBaseItemsCollection
    ''' (Commercial, file-based): the grid then shows its DataTable and the tools go through the
    ''' Request methods.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(CType(-1, System.ComponentModel.EditorBrowsableState)), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Items() As Object
        Get
            ' Returns whichever backing field is set. A value of neither type leaves both fields
            ' Nothing, and the getter then returns Nothing.
            Return If(_Items, CObj(_ItemsCollection))
        End Get
        Set(ByVal Value As Object)
            ' Assigning the object already held does nothing: the grid is not rebound and no
            ' selection event fires.
            If Items Is Value Then Exit Property
            ' Both fields are recomputed from the one value, so assigning one kind clears the
            ' other. Nothing clears both and unbinds the grid.
            _Items = TryCast(Value, DAL.Collections.IVCollectionBase)
            _ItemsCollection = TryCast(Value, Objects.IVBaseItemsCollection)
            If _ItemsCollection Is Nothing Then
                Me.DataGridView.DataSource = _Items
            Else
                ' Columns are rebuilt before binding, so the grid binds straight into the
                ' file-based layout. Selecting row 0 afterwards gives a non-empty list a current
                ' item at once.
                ShowVisibleColumns(_ItemsCollection.DataTable)
                Me.DataGridView.DataSource = _ItemsCollection.DataTable
                If _ItemsCollection.Count > 0 Then SelectedDataRowIndex = 0
            End If
            ' Raises SelectedItemChanged when the selection differs from the last one reported,
            ' including the change to no selection when a file-based collection is replaced or
            ' removed.
            CheckSelectedItemChanged()
            UpdateUI()
        End Set
    End Property

    ''' <summary>
    ''' A file-based table marks the columns it shows with a "hidden" extended property of FALSE
    ''' (its column settings, as BriroZo.Controls SmartGrid.FormatFromSchema reads them); those columns replace
    ''' the view's, after a tick for the table's Selected column, if it has one. A table with no
    ''' such marks keeps the view's columns.
    ''' </summary>
    Private Sub ShowVisibleColumns(ByVal Table As DataTable)
        ' The property's text is upper-cased before the match, so "false" or "False" counts. A
        ' column without the key, or with any other value, is left out.
        Dim Shown As List(Of DataColumn) = Table.Columns.Cast(Of DataColumn)().Where(Function(c) c.ExtendedProperties.ContainsKey("hidden") AndAlso CStr(c.ExtendedProperties("hidden")).ToUpper = "FALSE").ToList()
        ' With no marked columns nothing is cleared, so the columns the view set up stay.
        If Shown.Count = 0 Then Exit Sub
        Me.DataGridView.Columns.Clear()
        ' The tick column goes first and is a SelectedColumn, which CellClick and ToggleSelected
        ' find by type.
        If Table.Columns.Contains("Selected") Then Me.DataGridView.Columns.Add(New Columns.SelectedColumn)
        For Each dc As DataColumn In Shown
            Dim Col As New DataGridViewTextBoxColumn With {.Name = dc.ColumnName, .DataPropertyName = dc.ColumnName, .HeaderText = dc.Caption}
            ' colwidth must convert with CInt. Without it, the column keeps the default width.
            If dc.ExtendedProperties.ContainsKey("colwidth") Then Col.Width = CInt(dc.ExtendedProperties("colwidth"))
            Me.DataGridView.Columns.Add(Col)
        Next
    End Sub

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
            ' An equal colour returns early, so no needless UpdateUI runs.
            If _BackColorWhenEmpty.Equals(Value) Then Exit Property
            _BackColorWhenEmpty = Value
            Me.UpdateUI()
        End Set
    End Property

    Private Function ShouldSerializeBackColorWhenEmpty() As Boolean
        Return Not _BackColorWhenEmpty.Equals(BackColorWhenEmptyDefault)
    End Function

    Public Sub ResetBackColorWhenEmpty()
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
            ' Shown only when editing is allowed and the button isn't forced hidden. For example,
            ' AllowEdit True with AlwaysHideNewButton True hides it.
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
            Return Me._AllowEdit
        End Get
        Set(ByVal Value As Boolean)
            ' All three buttons are recomputed with the same rule, so an AlwaysHide setting
            ' survives turning AllowEdit off and on again.
            Me._AllowEdit = Value
            Me.toolNew.Visible = Me._AllowEdit And Not Me._AlwaysHideNewButton
            Me.toolEdit.Visible = Me._AllowEdit And Not Me._AlwaysHideEditButton
            Me.toolDelete.Visible = Me._AllowEdit And Not Me._AlwaysHideDeleteButton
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
            ' Move and Copy sit under toolMoveCopy. Each needs AllowMoveCopy on and its own
            ' AlwaysHide flag off, while AllowMoveCopy alone decides the parent's visibility.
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
            ' Besides hiding the up/down buttons, this switches the drag helper, so mouse drags
            ' stop moving rows when it is off.
            _AllowReorder = Value
            toolMoveUp.Visible = _AllowReorder
            toolMoveDown.Visible = _AllowReorder
            SLDH.Enabled = _AllowReorder
        End Set
    End Property

    Private _ShowExpand As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowExpand() As Boolean
        Get
            Return Me._ShowExpand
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
            ' Nothing falls back to ApplyDefaultView; any other view sets up this list through
            ' InitSmartList. ShouldSerializeSmartListView writes a view to designer code only when
            ' one is set.
            Me._SmartListView = Value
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

    ''' <summary>
    ''' String.Equals is ordinal and case-sensitive, whatever Option Compare Text says. Returns -1
    ''' when no column binds to the name.
    ''' </summary>
    Private Function FindDataColumn(ByVal DataPropName As String) As Integer
        For Each Col As DataGridViewColumn In DataGridView.Columns
            If Col.DataPropertyName.Equals(DataPropName) Then Return Col.Index
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Only the first SelectedColumn is used. Returning False when there is none lets the
    ''' double-click handler fall back to Edit.
    ''' </summary>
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
        ' row (a file-based collection, its file) straight away. This needs a current row.
        Dim Row As DataRow = CurrentDataRow()
        Row(Col.DataPropertyName) = Not Row(Col.DataPropertyName)
        ' A DAL collection saves just that row; a file-based collection saves as a whole.
        If _ItemsCollection Is Nothing Then _Items.Save(Row) Else _ItemsCollection.Save()
        Return True
    End Function
#End Region

#Region " Manual UI Workings "
    ''' <summary>
    ''' Runs after tool actions, selection changes, data resets and drag steps, so the button states
    ''' follow the current position and count.
    ''' </summary>
    Private Sub UpdateUI()
        Dim HasDataSource As Boolean = (_Items IsNot Nothing AndAlso _Items.HasDataSource) OrElse _ItemsCollection IsNot Nothing
        ' A DAL collection supplies its own position. Otherwise the selected row's table index is
        ' used, which is -1 with nothing bound or selected.
        Dim Position As Integer = If(_Items IsNot Nothing, _Items.Position, SelectedDataRowIndex)
        Dim Count As Integer = If(_Items IsNot Nothing, _Items.Count, If(_ItemsCollection Is Nothing, 0, CInt(_ItemsCollection.Count)))
        Dim HasCurrentItem As Boolean = HasDataSource AndAlso Position >= 0
        toolExpand.Enabled = HasDataSource
        toolNew.Enabled = HasDataSource
        toolEdit.Enabled = HasCurrentItem
        toolDelete.Enabled = HasCurrentItem
        toolMoveCopy.Enabled = HasCurrentItem
        ' Example with 3 items: position 0 disables Move Up and enables Move Down (0 < 2), and
        ' position 2 disables Move Down. Position -1 disables Edit, Delete, Move/Copy and both
        ' moves.
        toolMoveUp.Enabled = HasCurrentItem AndAlso Position > 0
        toolMoveDown.Enabled = HasCurrentItem AndAlso Position < Count - 1
        ' IIf returns Object, which is converted back to Color on assignment.
        DataGridView.BackgroundColor = IIf(HasDataSource, SystemColors.Window, _BackColorWhenEmpty)
    End Sub

    Private Sub AllowEditSeparator()
        ' Shown when either group beside it, the edit buttons or Move/Copy, is allowed.
        toolEditSeparator.Visible = Me.AllowEdit Or _AllowMoveCopy
    End Sub

    ''' <summary>
    ''' Both strips route here, so the header's text label and its buttons go through the same path
    ''' as the tool strip.
    ''' </summary>
    Private Sub ToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainHeaderStrip.ItemClicked, MainToolStrip.ItemClicked
        HandleToolItem(e.ClickedItem)
    End Sub

    Private Sub MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolMove.Click, toolCopy.Click
        HandleToolItem(CType(sender, ToolStripItem))
    End Sub

    ''' <summary>
    ''' Friend, so other code in the assembly can push a tool through the same path as a real click.
    ''' </summary>
    Friend Sub HandleToolItem(ByVal Tool As ToolStripItem)
        Dim ToolArgs As New ToolClickedEventArgs(Tool, Me)
        OnToolClicked(ToolArgs)
        If ToolArgs.Handled Then Exit Sub

        ' Dropdown buttons open their own menus. Their items arrive separately; toolMove and
        ' toolCopy come through MenuItem_Click.
        If TypeOf Tool Is ToolStripDropDownButton Then
            'Dropdowns used in Listview grabber
            Exit Sub
        End If

        ' Select Case True takes the first true case, so order matters. The simple add/edit/delete
        ' modes and the expand tools win over the file-based route, and only a DAL list reaches
        ' the move cases. A DAL tool with no matching case, such as New with simple add off, goes
        ' to Case Else.
        Select Case True
            Case ToolArgs.Tool Is toolNew AndAlso Me._UseSimpleAdd
                SimpleAdd(ToolArgs.SmartList.Items, "Name")

            Case ToolArgs.Tool Is toolEdit AndAlso Me._UseSimpleEdit
                SimpleEdit(ToolArgs.SmartList.Items, "Name")

            Case ToolArgs.Tool Is toolDelete AndAlso Me._UseSimpleDelete <> UseSimpleDeleteEnum.DontUse
                SimpleDelete(ToolArgs.SmartList.Items, Me._UseSimpleDelete, "Name")

            Case ToolArgs.Tool Is toolExpand
                Forms.SmartListDialog.Display(Me)

            Case ToolArgs.Tool Is tslText
                ' Clicking the header text opens the expanded dialog only while the expand button
                ' is shown.
                If toolExpand.Visible Then Forms.SmartListDialog.Display(Me)

            ' A file-based collection is asked by tool name, so tools handed on from the expanded
            ' list's copy act here too.
            Case _ItemsCollection IsNot Nothing
                HandleFileTool(ToolArgs.Tool.Name)

            Case ToolArgs.Tool Is toolMoveUp
                _Items.MoveCurrentRow(BriroZo.Enums.MoveRowDirectionEnum.Up, True)

            Case ToolArgs.Tool Is toolMoveDown
                _Items.MoveCurrentRow(BriroZo.Enums.MoveRowDirectionEnum.Down, True)

            Case Else
                BriroZo.Utils.Development.NotYetActive(ToolArgs.Tool.Text)
        End Select
        ' Runs after any action taken here, but not when a subscriber handled the tool or the tool
        ' was a dropdown.
        UpdateUI()
    End Sub

#End Region

#Region " File-based Collections (Commercial lists) "
    ' The Commercial side (DorraNex.Commercial.Desktop, DorraNex.Common.Controls' RichTextItemsManager) hands in an Objects.IVBaseItemsCollection
    ' and works with the selected IVBaseItem: these members serve it.

    Public Class IVBaseItemEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' The three fields are a snapshot taken in the constructor. SelectedDataRow is filled only
        ''' when an item is selected.
        ''' </summary>
        Public ReadOnly SelectedDataRow As DataRow
        Public ReadOnly SelectedDataRowIndex As Integer
        Public ReadOnly SelectedItem As Objects.IVBaseItem

        Public Sub New(ByVal SmartList As SmartList)
            With SmartList
                Me.SelectedItem = .SelectedItem
                If Not Me.SelectedItem Is Nothing Then Me.SelectedDataRow = Me.SelectedItem.DataRow
                Me.SelectedDataRowIndex = .SelectedDataRowIndex
            End With
        End Sub
    End Class

    Public Event SelectedItemChanged(ByVal Sender As Object, ByVal e As IVBaseItemEventArgs)
    Public Event MoveCopyRequested(ByVal sender As Object, ByVal e As IVBaseItemEventArgs)
    ''' <summary>
    ''' Position is the index just after the selected row, or 0 when nothing is selected (-1 + 1).
    ''' Raised only for add modes other than AddSimpleByName.
    ''' </summary>
    Public Event AddRequested(ByVal ItemsCollection As Objects.IVBaseItemsCollection, ByVal Position As Integer)
    Public Event EditRequested(ByVal Item As Objects.IVBaseItem)
    Public Event RenameRequested(ByVal Item As Objects.IVBaseItem)

    ''' <summary>
    ''' Another name for AllowEdit; both read and write the same state.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowEdits() As Boolean
        Get
            Return Me.AllowEdit
        End Get
        Set(ByVal Value As Boolean)
            Me.AllowEdit = Value
        End Set
    End Property

    ''' <summary>
    ''' Another name for ShowExpand; both read and write the same state.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowExpand() As Boolean
        Get
            Return Me.ShowExpand
        End Get
        Set(ByVal Value As Boolean)
            Me.ShowExpand = Value
        End Set
    End Property

    Private _RowOrderMode As BriroZo.Controls.SmartGrid.RowOrderModeEnum = BriroZo.Controls.SmartGrid.RowOrderModeEnum.SortOrder
    Public Property RowOrderMode() As BriroZo.Controls.SmartGrid.RowOrderModeEnum
        Get
            Return _RowOrderMode
        End Get
        Set(ByVal Value As BriroZo.Controls.SmartGrid.RowOrderModeEnum)
            _RowOrderMode = Value
            ' Any mode other than SortOrder turns reordering off, which hides the up/down buttons
            ' and disables dragging.
            Me.AllowReorder = (Value = BriroZo.Controls.SmartGrid.RowOrderModeEnum.SortOrder)
        End Set
    End Property

    Public Property ShowColHeaders() As Boolean
        Get
            Return Me.DataGridView.ColumnHeadersVisible
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGridView.ColumnHeadersVisible = Value
        End Set
    End Property

    Private _SpringColName As String = Nothing
    ''' <summary>
    ''' The column bound to this name takes the width left over; with none, the last column does
    ''' while ExtendLastCol is on.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    Public Property SpringColName() As String
        Get
            Return _SpringColName
        End Get
        Set(ByVal Value As String)
            _SpringColName = Value
            FitColumns()
        End Set
    End Property

    Private _ExtendLastCol As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ExtendLastCol() As Boolean
        Get
            Return _ExtendLastCol
        End Get
        Set(ByVal Value As Boolean)
            _ExtendLastCol = Value
            FitColumns()
        End Set
    End Property

    Private Sub FitColumns()
        For Each Col As DataGridViewColumn In DataGridView.Columns
            ' Example: SpringColName "name" fills the column bound to "Name", since Option Compare
            ' Text ignores case, and every other column gets NotSet. With the name empty,
            ' ExtendLastCol on and 3 columns, only index 2 fills. This runs only when either
            ' property is set, over the columns present then.
            Dim Spring As Boolean = If(String.IsNullOrEmpty(_SpringColName), _ExtendLastCol AndAlso Col.Index = DataGridView.Columns.Count - 1, Col.DataPropertyName = _SpringColName)
            Col.AutoSizeMode = If(Spring, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
        Next
    End Sub

    Private _EmptyDataMessage As String = String.Empty
    ''' <summary>
    ''' Shown over the grid while the collection has no items.
    ''' </summary>
    Public Property EmptyDataMessage() As String
        Get
            Return _EmptyDataMessage
        End Get
        Set(ByVal value As String)
            ' Nothing becomes empty and the text is trimmed, so a blank message draws nothing in
            ' the Paint handler.
            _EmptyDataMessage = If(value Is Nothing, String.Empty, value.Trim)
        End Set
    End Property

    Private _NotInitializedMessage As String = String.Empty
    ''' <summary>
    ''' Shown over the grid while the list has no collection.
    ''' </summary>
    Public Property NotInitializedMessage() As String
        Get
            Return _NotInitializedMessage
        End Get
        Set(ByVal value As String)
            _NotInitializedMessage = If(value Is Nothing, String.Empty, value.Trim)
        End Set
    End Property

    ''' <summary>
    ''' Drawn in red and centred, after the grid paints itself. The not-initialised message shows
    ''' when no collection is bound. The empty message shows only for a file-based collection with
    ''' no items, never for a DAL one.
    ''' </summary>
    Private Sub _DataGridView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles _DataGridView.Paint
        Dim Message As String
        If Items Is Nothing Then
            Message = _NotInitializedMessage
        ElseIf _ItemsCollection IsNot Nothing AndAlso CInt(_ItemsCollection.Count) = 0 Then
            Message = _EmptyDataMessage
        Else
            Exit Sub
        End If
        If Message.Length = 0 Then Exit Sub
        Using MessageFont As New Font("Arial", 9.75!, FontStyle.Bold Or FontStyle.Italic)
            TextRenderer.DrawText(e.Graphics, Message, MessageFont, DataGridView.ClientRectangle, Color.Red, _
                TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Using
    End Sub

    ''' <summary>
    ''' The selected item of a file-based collection. Any failure, such as no collection or no
    ''' selected row, returns Nothing instead of throwing.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedItem() As Objects.IVBaseItem
        Get
            Try
                Return _ItemsCollection(SelectedDataRowIndex)
            Catch
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As Objects.IVBaseItem)
            If Value Is Nothing Then
                SelectedDataRowIndex = -1
            Else
                ' An item belongs here only when its directory's parent equals the collection's
                ' directory; otherwise InvalidCastException is thrown.
                If Not BriroZo.IO.CheckDirsAreEqual(Value.Directory.Parent, _ItemsCollection.Directory) Then
                    Throw New InvalidCastException("You have specified an incompatible item type for this SmartList")
                End If

                ' The item is located by its Key value in the table. A key that isn't found throws
                ' rather than clearing the selection.
                Dim iRow As Integer = BriroZo.Utils.Data.FindRowIndexByField(_ItemsCollection.DataTable, "Key", Value.Key)
                If iRow >= 0 Then
                    SelectedDataRowIndex = iRow
                Else
                    Throw New Exception("The item you attempted to select is not in the list.")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Index in the file-based collection's DataTable (the item's index) of the selected row;
    ''' -1 for none.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedDataRowIndex() As Integer
        Get
            ' The index is within the table's Rows, not the grid's display order, so a sorted grid
            ' can show the row at another position.
            Dim Row As DataRow = CurrentDataRow()
            If Row Is Nothing OrElse _ItemsCollection Is Nothing Then Return -1
            Return _ItemsCollection.DataTable.Rows.IndexOf(Row)
        End Get
        Set(ByVal Value As Integer)
            ' The grid rows are searched for the one bound to that DataRow, because grid order may
            ' differ from table order. The first visible cell is chosen, since a hidden cell can't
            ' be made current. The current cell is cleared for -1, for no collection, or when the
            ' row isn't in the grid. An index past the table's last row throws from Rows.
            Dim Target As DataGridViewCell = Nothing
            If Value >= 0 AndAlso _ItemsCollection IsNot Nothing Then
                Dim Row As DataRow = _ItemsCollection.DataTable.Rows(Value)
                For Each GridRow As DataGridViewRow In DataGridView.Rows
                    Dim View As DataRowView = TryCast(GridRow.DataBoundItem, DataRowView)
                    If View Is Nothing OrElse View.Row IsNot Row Then Continue For
                    For Each Cell As DataGridViewCell In GridRow.Cells
                        If Cell.Visible Then Target = Cell : Exit For
                    Next
                    Exit For
                Next
            End If
            DataGridView.CurrentCell = Target
            ' Called directly as well as through CurrentCellChanged; the _LastSelectedRow check
            ' inside keeps the event to one raise.
            CheckSelectedItemChanged()
        End Set
    End Property

    Private Function CurrentDataRow() As DataRow
        ' A DAL collection's own current row wins over the grid's. Otherwise the row comes from
        ' the grid's current row; it is Nothing when there is none or its bound item isn't a
        ' DataRowView.
        If _Items IsNot Nothing Then Return _Items.CurrentRow
        If DataGridView.CurrentRow Is Nothing Then Return Nothing
        Dim View As DataRowView = TryCast(DataGridView.CurrentRow.DataBoundItem, DataRowView)
        Return If(View Is Nothing, Nothing, View.Row)
    End Function

    ''' <summary>
    ''' _LastSelectedRow holds the row last reported through SelectedItemChanged. _MovingRow is True
    ''' only inside MoveSelectedRow.
    ''' </summary>
    Private _LastSelectedRow As DataRow = Nothing
    Private _MovingRow As Boolean = False

    ''' <summary>
    ''' Raises SelectedItemChanged when the selected row of a file-based list changes, also to none
    ''' when its collection is taken away.
    ''' </summary>
    Private Sub CheckSelectedItemChanged() Handles _DataGridView.CurrentCellChanged
        If _MovingRow Then Exit Sub
        ' For a DAL list Row is always Nothing, so the event fires only on the change away from a
        ' file-based row.
        Dim Row As DataRow = If(_ItemsCollection Is Nothing, Nothing, CurrentDataRow())
        If Row Is _LastSelectedRow Then Exit Sub
        _LastSelectedRow = Row
        UpdateUI()
        RaiseEvent SelectedItemChanged(Me, New IVBaseItemEventArgs(Me))
    End Sub

    Private Sub HandleFileTool(ByVal ToolName As String)
        ' Tool names compare case-insensitively under Option Compare Text. An unknown name does
        ' nothing, but the grid still takes focus.
        Select Case ToolName
            Case "toolNew"
                RequestAdd()
            Case "toolEdit"
                RequestEdit()
            Case "toolDelete"
                RequestDelete()
            Case "toolMove", "toolCopy"
                RaiseEvent MoveCopyRequested(Me, New IVBaseItemEventArgs(Me))
            Case "toolMoveUp"
                MoveSelectedRow(-1)
            Case "toolMoveDown"
                MoveSelectedRow(1)
        End Select
        ' Return the focus to the grid.
        DataGridView.Select()
    End Sub

    Private Sub MoveSelectedRow(ByVal Offset As Integer)
        Dim Index As Integer = SelectedDataRowIndex
        If Index < 0 Then Exit Sub
        ' Clamped to the table's rows. With 5 items, index 4 and Offset 1 give Min(5, 4) = 4;
        ' index 0 and Offset -1 give Max(0, -1) = 0. A move past either end keeps the row in
        ' place.
        Dim Target As Integer = Math.Max(0, Math.Min(Index + Offset, CInt(_ItemsCollection.Count) - 1))
        ' The row stays selected, so the grid's passing moves are not reported as selection changes.
        _MovingRow = True
        Try
            ' MoveRow returns the row's new index, which is selected again after the save.
            Index = BriroZo.Utils.Data.MoveRow(_ItemsCollection.DataTable, Index, Target, True)
            ' The new order is saved at once.
            _ItemsCollection.Save()
            SelectedDataRowIndex = Index
        Finally
            ' Reset in Finally, so a failed move or save doesn't leave selection events switched
            ' off.
            _MovingRow = False
        End Try
    End Sub

    Private Sub _DataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _DataGridView.KeyDown
        If _ItemsCollection Is Nothing Then Exit Sub
        ' Marked handled up front so the grid does not also act on these four keys; Case Else
        ' undoes it for every other key. Only file-based lists take these shortcuts.
        e.Handled = True
        Select Case e.KeyData
            Case Keys.Insert
                RequestAdd()
            Case Keys.F2
                RequestRename()
            ' KeyData carries the modifier, so this matches Alt+Enter only, and plain Enter falls
            ' to Case Else.
            Case Keys.Enter + Keys.Alt
                RequestEdit()
            Case Keys.Delete
                RequestDelete()
            Case Else
                e.Handled = False
        End Select
    End Sub

    ''' <summary>
    ''' A collection that adds by name prompts for it here; any other add mode is asked of the
    ''' list's owner through AddRequested.
    ''' </summary>
    Public Sub RequestAdd()
        If _ItemsCollection Is Nothing Then Exit Sub

        ' Example: with row 2 selected the new item goes to position 3. With none selected, -1 + 1
        ' places it at 0.
        Dim NewPos As Integer = SelectedDataRowIndex + 1

        Select Case _ItemsCollection.SupportedAddMode
            Case Enums.SupportedAddMode.AddSimpleByName
                Dim NewItemKey As String = Functions.SimpleAdd(_ItemsCollection, NewPos)
                ' A key of Nothing leaves the selection unchanged. Otherwise the new item is
                ' looked up by key and selected.
                If NewItemKey IsNot Nothing Then Me.SelectedItem = _ItemsCollection(NewItemKey)

            Case Else
                RaiseEvent AddRequested(_ItemsCollection, NewPos)
        End Select
    End Sub

    ''' <summary>
    ''' Items whose edit mode is Rename are renamed instead, and every other mode is passed to the
    ''' owner. No selected item means nothing happens, as in RequestRename and RequestDelete.
    ''' </summary>
    Public Sub RequestEdit()
        Dim Item As Objects.IVBaseItem = Me.SelectedItem
        If Item Is Nothing Then Exit Sub

        Select Case Item.SupportedEditMode
            Case Enums.SupportedEditMode.Rename
                RequestRename()

            Case Else
                RaiseEvent EditRequested(Item)
        End Select
    End Sub

    Public Sub RequestRename()
        Dim Item As Objects.IVBaseItem = Me.SelectedItem
        If Item Is Nothing Then Exit Sub

        ' Rename modes other than these two do nothing.
        Select Case Item.SupportedRenameMode
            Case Enums.SupportedRenameMode.RenameSimple
                Functions.SimpleRename(Item)

            Case Enums.SupportedRenameMode.RequestRename
                RaiseEvent RenameRequested(Item)
        End Select
    End Sub

    Public Sub RequestDelete()
        Dim Item As Objects.IVBaseItem = Me.SelectedItem
        If Item Is Nothing Then Exit Sub

        Dim bSuccess As Boolean = False
        ' Only DeleteSimple goes to SimpleDelete; every other mode goes to ConfirmDelete with the
        ' parent form.
        Select Case Item.SupportedDeleteMode
            Case Enums.SupportedDeleteMode.DeleteSimple
                bSuccess = Functions.SimpleDelete(Item)

            Case Else
                bSuccess = Functions.ConfirmDelete(ParentForm, Item)
        End Select

        ' Raised directly rather than through CheckSelectedItemChanged, so subscribers hear of a
        ' successful delete even when no row change is detected.
        If bSuccess Then RaiseEvent SelectedItemChanged(Me, New IVBaseItemEventArgs(Me))
    End Sub

#End Region

#Region " Cross-references "

    ''' <summary>
    ''' The DAL collection's current item moved, so the button states follow it.
    ''' </summary>
    Private Sub _Items_CurrentIDChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Items.CurrentIDChanged
        UpdateUI()
    End Sub

    ''' <summary>
    ''' Mono's grid shows blank cells for a table that the collection takes after it was bound, and
    ''' for rows added to it later, so the grid is bound to the collection again.
    ''' </summary>
    Private Sub _Items_DataSourceChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Items.DataSourceChanged
        ' Clearing first forces the grid to bind afresh; assigning the object it already holds
        ' would not rebind.
        DataGridView.DataSource = Nothing
        DataGridView.DataSource = _Items
    End Sub

    Private Sub DataReset(ByVal sender As Object, ByVal e As DAL.Collections.IVCollectionBase.DataChangedEventArgs) Handles _Items.DataChanged
        ' Only a reset, or a change made while the collection suppresses CurrentIDChanged,
        ' refreshes the buttons here; other data changes do not.
        If _Items.SuppressCurrentIDChanged OrElse e.DataChangeType = BriroZo.Enums.DataChangeTypeEnum.Reset Then
            UpdateUI()
        End If
    End Sub

    ''' <summary>
    ''' Each drag step changes the row's position, and with it whether Move Up and Move Down are
    ''' enabled.
    ''' </summary>
    Private Sub SLDH_DragMoving(ByVal sender As Object, ByVal e As SmartListDragHelper.SmartListDragEventArgs) Handles SLDH.DragMoving
        UpdateUI()
    End Sub

    Private Sub SLDH_DragComplete(ByVal sender As Object, ByVal e As SmartListDragHelper.SmartListDragEventArgs) Handles SLDH.DragComplete
        UpdateUI()
    End Sub

    Private Sub _DataGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _DataGridView.CellClick
        ' Cancel from BeforeCellClicked stops both CellClicked and the tick flip below. The column
        ' index is -1 for a row-header click.
        Dim CellArgs As New SmartListCellCancelEventArgs(Me, e.ColumnIndex)
        OnBeforeCellClicked(CellArgs)
        If CellArgs.Cancel Then Exit Sub
        OnCellClicked(New SmartListCellEventArgs(Me, e.ColumnIndex))
        ' A file-based list's tick flips at a click (the Residential views flip their own).
        If _ItemsCollection IsNot Nothing AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso TypeOf DataGridView.Columns(e.ColumnIndex) Is Columns.SelectedColumn Then ToggleSelected()
    End Sub

    Private Sub _DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _DataGridView.CellDoubleClick
        Dim DoubleClickArgs As New ItemDoubleClickedEventArgs(Me)
        OnItemDoubleClicked(DoubleClickArgs)
        ' Double-click has three steps, in order. Subscribers go first. If they do not handle it,
        ' a SelectedColumn value is toggled. Only when the grid has no such column does Edit run.
        ' Short-circuiting means nothing is toggled when a subscriber handled it, on a header, or
        ' with nothing bound.
        If Not DoubleClickArgs.Handled AndAlso e.RowIndex >= 0 AndAlso (_Items IsNot Nothing OrElse _ItemsCollection IsNot Nothing) AndAlso Not ToggleSelected() Then
            HandleToolItem(toolEdit)
        End If
    End Sub

#Region " Drag and Drop Reorder "
    ''' <summary>
    ''' Created in the constructor and switched on and off by AllowReorder.
    ''' </summary>
    Private WithEvents SLDH As SmartListDragHelper

#Region " Drag Class & Events "
    ''' <summary>
    ''' Reorders a DAL collection's rows by left-button drag. Mouse down records the row and its
    ''' start index, and each move shifts the row live to the row under the pointer. Mouse up saves
    ''' once if the row ended somewhere else. IsDragging, true while a row is held, gates the move
    ''' and up handlers.
    ''' </summary>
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
            ''' Nullable because the positions are unset until a press. DragStart can carry -1 for a
            ''' header press.
            ''' </summary>
            Public ReadOnly RowIndex As Nullable(Of Integer)
            Public Sub New(ByVal RowIndex As Nullable(Of Integer))
                Me.RowIndex = RowIndex
            End Sub
        End Class

        Private WithEvents SmartList As SmartList
        Private WithEvents DataGridView As DataGridView
        Private _DataRow As DataRow
        ''' <summary>
        ''' Checked first in each mouse handler; AllowReorder sets it.
        ''' </summary>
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
            ' Drag reordering needs a DAL collection; file-based lists move rows with the tools.
            If Not Me.Enabled OrElse SmartList._Items Is Nothing Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            ' A press on the header (-1) records no row, so IsDragging stays False and the move
            ' and up handlers ignore it, though DragStart still fires.
            If e.RowIndex >= 0 Then
                FirstRowPos = e.RowIndex
                MouseDownX = e.X
                ' The row object is held rather than its index, since the index changes as the row
                ' moves.
                _DataRow = SmartList._Items(FirstRowPos)
            End If
            LastRowPos = e.RowIndex
            OnDragStart(New SmartListDragEventArgs(LastRowPos))
        End Sub

        Private Sub DataGridView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView.MouseMove
            If Not Me.Enabled Then Exit Sub
            If Not IsDragging Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            ' Hit-testing at the press's X keeps the test inside the grid's columns when the
            ' pointer drifts sideways, so only the vertical position picks the target row.
            Dim HitTestInfo As DataGridView.HitTestInfo = DataGridView.HitTest(MouseDownX, e.Y)
            Try
                Dim NewPos As Integer
                ' Over a row, the held row moves to that index. Above the bottom of the first
                ' displayed cell, as over the header, it moves up one. Anywhere else, such as
                ' below the last row, it moves down one. An empty grid makes FirstDisplayedCell
                ' Nothing, which ends in the Catch.
                Select Case True
                    Case HitTestInfo.RowIndex >= 0
                        NewPos = SmartList._Items.MoveRow(_DataRow, HitTestInfo.RowIndex, False)
                    Case e.Y < DataGridView.GetCellDisplayRectangle(DataGridView.FirstDisplayedCell.ColumnIndex, DataGridView.FirstDisplayedCell.RowIndex, False).Bottom
                        NewPos = SmartList._Items.MoveRow(_DataRow, BriroZo.Enums.MoveRowDirectionEnum.Up, False)
                    Case Else
                        NewPos = SmartList._Items.MoveRow(_DataRow, BriroZo.Enums.MoveRowDirectionEnum.Down, False)
                End Select
                ' DragMoving is raised only when the index changes, not on every mouse move within
                ' one row.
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

            ' Example: pressed on row 2 and released with the row back at 2, nothing is saved. If
            ' the row ended at 4, the collection saves once.
            If Not FirstRowPos.Equals(SmartList._Items.GetRowPosition(_DataRow)) Then
                SmartList._Items.Save()
            End If
            OnDragComplete(New SmartListDragEventArgs(LastRowPos))
            ' Clearing the row ends IsDragging. FirstRowPos is simply overwritten on the next
            ' press.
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
