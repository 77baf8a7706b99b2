' Shows an item collection in a grid (sgMain) with a heading, a message label and a toolbar driven
' by an ActiveBarHelper. Toolbar clicks, keys and double-clicks become add, edit, rename, delete,
' move or expand actions. The Items setter binds the collection's DataTable to the grid. Grid
' selection and row-order events refresh tool enablement through UpdateToolbar and are re-raised
' to the host as IVBaseItemEventArgs. Row reordering and manual grid edits save the collection at
' once. Each Request method reads a mode from the collection or the selected item, then either
' calls a Functions helper or raises a request event for the host to handle.
Imports BriroZo.Controls
Imports System.Windows.Forms
Imports AxActiveBarLibrary
Imports ActiveBarLibrary
Imports BriroZo
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Enums

<System.ComponentModel.DefaultEvent("SelectedItemChanged")> Public Class SmartList
    Inherits System.Windows.Forms.UserControl

#Region "ActiveBarHelper Events"

    ''' <summary>
    ''' Passed to the host's ToolClicked handler before the built-in action runs; a handler that
    ''' sets Handled to True stops the default dispatch in _ActiveBarHelper_ToolClicked.
    ''' </summary>
    Public Class ToolClickedEventArgs
        Inherits EventArgs
        Public Handled As Boolean = False
        Public ReadOnly Tool As ActiveBarLibrary.Tool
        Public Sub New(ByVal Tool As ActiveBarLibrary.Tool)
            Me.Tool = Tool
        End Sub
    End Class
    Public Delegate Sub ToolClickedEventHandler(ByVal sender As Object, _
            ByRef e As ToolClickedEventArgs)
    Public Event ToolClicked As ToolClickedEventHandler

    ''' <summary>
    ''' Declared WithEvents so that _ActiveBarHelper_ToolClicked receives its ToolClicked event.
    ''' </summary>
    Private WithEvents _ActiveBarHelper As ActiveBarHelper
    Private m_ExpandButton As ActiveBarLibrary.Tool

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.sgMain.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None

        ' The helper must exist and the tools must be added before the property setters below run,
        ' because those setters look tools up by name through ActiveBarHelper.
        _ActiveBarHelper = New ActiveBarHelper(Me.abMain, Me.pnlMain)
        With _ActiveBarHelper
            .AddCommonTools("toolAdd", "toolEdit", "toolDelete", _
                                    "toolMoveCopy", "toolMoveUp", "toolMoveDown", _
                                    "toolExpand")
        End With

        ' Assigning these explicitly brings toolbar visibility into line with the property
        ' defaults, since each setter shows or hides its tools.
        AllowEdits = True
        AllowExpand = True
        RowOrderMode = SmartGrid.RowOrderModeEnum.SortOrder

        ' The toolbar panel is enabled only at run time, so it stays inert in the designer.
        Me.pnlMain.Enabled = Utils.IsRunTime

        ' Text is overridden to write to lblHeading, so the heading starts out as the control's
        ' name.
        Me.Text = Me.Name
    End Sub

    Public Event SelectedItemChanged( _
            ByVal Sender As Object, _
            ByVal e As IVBaseItemEventArgs)

#Region "IVBaseItemEventArgs Class definition"

    Public Class IVBaseItemEventArgs
        Inherits EventArgs
        Public ReadOnly SelectedDataRow As DataRow
        Public ReadOnly SelectedDataRowIndex As Integer
        Public ReadOnly SelectedItem As IVBaseItem

        Public Sub New(ByVal SelectedDataRow As DataRow, _
                        ByVal SelectedDataRowIndex As Integer, _
                        ByVal SelectedItem As IVBaseItem)
            Me.SelectedDataRow = SelectedDataRow
            Me.SelectedDataRowIndex = SelectedDataRowIndex
            Me.SelectedItem = SelectedItem
        End Sub
        ''' <summary>
        ''' Takes a snapshot of the list's current selection; SelectedDataRow stays Nothing when no
        ''' item is selected, while the index is still copied from the grid.
        ''' </summary>
        Public Sub New(ByVal SmartList As SmartList)
            With SmartList
                Me.SelectedItem = .SelectedItem
                If Not Me.SelectedItem Is Nothing Then Me.SelectedDataRow = Me.SelectedItem.DataRow
                Me.SelectedDataRowIndex = .SelectedDataRowIndex
            End With
        End Sub
    End Class

#End Region

    Public Event MoveCopyRequested( _
            ByVal sender As Object, _
            ByVal e As IVBaseItemEventArgs)

#Region "Event AddType definitions"

#Region "RenameRequestedEventHandler"
    Public Event RenameRequested( _
            ByVal Item As DorraNex.Common.Objects.IVBaseItem)
#End Region

#Region "EditRequestedEventHandler"
    Public Event EditRequested( _
        ByVal Item As DorraNex.Common.Objects.IVBaseItem)
#End Region

#Region "AddRequestedEventHandler"
    ''' <summary>
    ''' Position is the index just after the current selection, as computed in RequestAdd.
    ''' </summary>
    Public Event AddRequested( _
        ByVal ItemsCollection As DorraNex.Common.Objects.IVBaseItemsCollection, _
        ByVal Position As Integer)
#End Region


#End Region

    Public Event RowOrderChanged( _
                    ByVal Sender As Object, _
                    ByVal e As IVBaseItemEventArgs)
    Public Event RowOrderChanging( _
                    ByVal Sender As Object, _
                    ByVal e As IVBaseItemEventArgs)

#Region "Properties"

    <System.ComponentModel.DefaultValue("")> _
    Public Property SpringColName() As String
        Get
            Return Me.sgMain.SpringColName
        End Get
        Set(ByVal Value As String)
            Me.sgMain.SpringColName = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property ExtendLastCol() As Boolean
        Get
            Return Me.sgMain.ExtendLastCol
        End Get
        Set(ByVal Value As Boolean)
            Me.sgMain.ExtendLastCol = Value
        End Set
    End Property

    ''' <summary>
    ''' Besides grid editing, this shows or hides the Add, Edit and Delete tools; Refresh redraws
    ''' the toolbar after the change.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowEdits() As Boolean
        Get
            Return Me.sgMain.AllowEdits
        End Get
        Set(ByVal Value As Boolean)
            Me.sgMain.AllowEdits = Value
            With Me.ActiveBarHelper()
                .Tools("toolAdd").Visible = Value
                .Tools("toolEdit").Visible = Value
                .Tools("toolDelete").Visible = Value
                .Refresh()
            End With
        End Set
    End Property

    Private _AllowMoveCopy As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowMoveCopy() As Boolean
        Get
            Return _AllowMoveCopy
        End Get
        Set(ByVal Value As Boolean)
            _AllowMoveCopy = Value
            With Me.ActiveBarHelper()
                .Tools("toolMoveCopy").Visible = Value
                .Refresh()
            End With
        End Set
    End Property

    ''' <summary>
    ''' The Move Up and Move Down tools are visible only in SortOrder mode, because manual
    ''' reordering only makes sense there; UpdateToolbar also updates their enabled state only in
    ''' that mode.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property RowOrderMode() As SmartGrid.RowOrderModeEnum
        Get
            Return Me.sgMain.RowOrderMode
        End Get
        Set(ByVal Value As SmartGrid.RowOrderModeEnum)
            Me.sgMain.RowOrderMode = Value
            Dim DisplayMoveBtns As Boolean = Me.sgMain.RowOrderMode = SmartGrid.RowOrderModeEnum.SortOrder
            With Me.ActiveBarHelper()
                .Tools("toolMoveUp").Visible = DisplayMoveBtns
                .Tools("toolMoveDown").Visible = DisplayMoveBtns
                .Refresh()
            End With
        End Set
    End Property

    Private _AllowExpand As Boolean = True
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowExpand() As Boolean
        Get
            Return _AllowExpand
        End Get
        Set(ByVal Value As Boolean)
            _AllowExpand = Value
            With Me.ActiveBarHelper()
                .Tools("toolExpand").Visible = _AllowExpand
                .Refresh()
            End With
        End Set
    End Property

    ''' <summary>
    ''' Setting a collection binds its DataTable to the grid and enables the grid; setting Nothing
    ''' unbinds and disables it. Either way UpdateToolbar then recomputes which tools are usable.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False)> _
    Public Property Items() As DorraNex.Common.Objects.IVBaseItemsCollection
        Get
            Return _Items
        End Get
        Set(ByVal Value As DorraNex.Common.Objects.IVBaseItemsCollection)
            _Items = Value
            Dim bHasItems As Boolean = Not _Items Is Nothing
            With Me.sgMain
                If bHasItems Then
                    .DataTable = _Items.DataTable
                    ' The Integer Count converts to Boolean, so any nonzero count selects the
                    ' first row; for example, 3 items gives row 0, and 0 items leaves the
                    ' selection alone.
                    If _Items.Count Then SelectedDataRowIndex = 0
                Else
                    .DataTable = Nothing
                End If
                .Enabled = bHasItems
            End With
            UpdateToolbar()
        End Set
    End Property

    Private _EmptyDataMessage As String = String.Empty
    Public Property EmptyDataMessage() As String
        Get
            Return _EmptyDataMessage
        End Get
        Set(ByVal value As String)
            ' Nothing is stored as an empty string and other values are trimmed; an empty message
            ' keeps lblMessage hidden in sgMain_DataStateChanged.
            _EmptyDataMessage = If(value Is Nothing, String.Empty, value.Trim)
        End Set
    End Property

    Private _NotInitializedMessage As String = String.Empty
    Public Property NotInitializedMessage() As String
        Get
            Return _NotInitializedMessage
        End Get
        Set(ByVal value As String)
            _NotInitializedMessage = If(value Is Nothing, String.Empty, value.Trim)
        End Set
    End Property

    ''' <summary>
    ''' Any exception from the collection indexer is caught and reported as Nothing, so callers only
    ''' need a Nothing check. This includes no collection and an index outside the rows.
    ''' </summary>
    Public Property SelectedItem() As DorraNex.Common.Objects.IVBaseItem
        Get
            Try
                Return _Items(CType(sgMain.SelectedDataRowIndex, Integer))
            Catch
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As DorraNex.Common.Objects.IVBaseItem)

            ' Nothing clears the grid selection with index -1.
            If Value Is Nothing Then
                sgMain.SelectedDataRowIndex = -1
            Else
                ' The item's directory parent must match the collection's directory; otherwise the
                ' item belongs to a different kind of list and the setter throws.
                If Not BriroZo.IO.CheckDirsAreEqual(Value.Directory.Parent, _Items.Directory) Then
                    Throw New InvalidCastException("You have specified an incompatible item type for this SmartList")
                End If

                ' The row is found by matching the item's Key against the "Key" column, and a
                ' negative result is treated as not found.
                Dim iRow As Integer = BriroZo.Utils.Data.FindRowIndexByField(_Items.DataTable, "Key", Value.Key)
                If iRow >= 0 Then
                    sgMain.SelectedDataRowIndex = iRow
                Else
                    Throw New Exception("The item you attempted to select is not in the list.")
                End If

            End If
        End Set
    End Property

    Public Property SelectedDataRowIndex() As Integer
        Get
            Return Me.sgMain.SelectedDataRowIndex
        End Get
        Set(ByVal Value As Integer)
            Me.sgMain.SelectedDataRowIndex = Value
        End Set
    End Property

    Public Property ShowColHeaders() As Boolean
        Get
            Return Me.sgMain.ShowColHeaders
        End Get
        Set(ByVal Value As Boolean)
            Me.sgMain.ShowColHeaders = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed so hosts can reach the toolbar tools, for example to add or hide their own.
    ''' </summary>
    Public ReadOnly Property ActiveBarHelper() As ActiveBarHelper
        Get
            Return _ActiveBarHelper
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SuspendEvents() As Boolean
        Get
            Return Me.sgMain.SuspendEvents()
        End Get
        Set(ByVal value As Boolean)
            Me.sgMain.SuspendEvents = value
        End Set
    End Property

    ''' <summary>
    ''' Reading or writing Text goes to the heading label rather than the control's own text, and
    ''' the designer is told to serialize it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.BrowsableAttribute(True)> _
    Public Overrides Property Text() As String
        Get
            Return lblHeading.Text
        End Get
        Set(ByVal value As String)
            lblHeading.Text = value
        End Set
    End Property

#End Region

#Region "Variables"

    Private _Items As IVBaseItemsCollection

#End Region

#Region "Events (Grid Events)"

    ''' <summary>
    ''' The sound plays only when the control has focus, so row moves made in code stay silent. The
    ''' toolbar is refreshed first so handlers see current tool states.
    ''' </summary>
    Private Sub sgMain_RowOrderChanging(ByVal Sender As Object, ByVal e As BriroZo.Controls.SmartGrid.DataRowEventArgs) Handles sgMain.RowOrderChanging
        If Me.ContainsFocus Then Functions.PlaySound("MoveRow.wav")
        UpdateToolbar()
        Dim EventArgs As IVBaseItemEventArgs = New IVBaseItemEventArgs(e.DataRow, e.DataRowIndex, Me.SelectedItem)
        RaiseEvent RowOrderChanging(Me, EventArgs)
    End Sub
    Private Sub sgMain_RowOrderChanged(ByVal Sender As Object, ByVal e As BriroZo.Controls.SmartGrid.DataRowEventArgs) Handles sgMain.RowOrderChanged
        ' The collection is saved before RowOrderChanged is raised, so handlers see the order
        ' already saved.
        _Items.Save()
        UpdateToolbar()
        Dim EventArgs As IVBaseItemEventArgs = New IVBaseItemEventArgs(e.DataRow, e.DataRowIndex, Me.SelectedItem)
        RaiseEvent RowOrderChanged(Me, EventArgs)
    End Sub
    ''' <summary>
    ''' Refreshes the toolbar for the new row, then raises SelectedItemChanged with a snapshot taken
    ''' from the control's current selection.
    ''' </summary>
    Private Sub sgMain_CurrentDataRowChanged(ByVal Sender As Object, ByVal e As BriroZo.Controls.SmartGrid.DataRowEventArgs) Handles sgMain.SelectedDataRowChanged
        Dim Item As IVBaseItem
        UpdateToolbar()

        If Me.ContainsFocus Then Functions.PlaySound("MoveRow.wav")

        If Not e.DataRow Is Nothing Then Item = _Items(e.DataRowIndex)

        RaiseEvent SelectedItemChanged(Me, New IVBaseItemEventArgs(Me))
    End Sub

#End Region

#Region "Events (Toolbar Events)"

    ''' <summary>
    ''' The host's ToolClicked handlers run first; if one sets Handled, the method exits before the
    ''' built-in action and before focus is returned to the grid.
    ''' </summary>
    Private Sub _ActiveBarHelper_ToolClicked(ByVal sender As Object, ByVal e As ActiveBarHelper.ABHelperClickEventArgs) Handles _ActiveBarHelper.ToolClicked
        Dim EventArgs As New ToolClickedEventArgs(e.Tool)
        RaiseEvent ToolClicked(Me, EventArgs)
        If EventArgs.Handled Then Exit Sub

        ' Tools are told apart by the names given to AddCommonTools in the constructor; a name not
        ' listed here does nothing beyond refocusing the grid.
        Select Case e.Tool.Name
            Case "toolAdd"
                RequestAdd()
            Case "toolEdit"
                RequestEdit()
            Case "toolDelete"
                RequestDelete()
            Case "toolMoveCopy"
                RaiseEvent MoveCopyRequested(Me, New IVBaseItemEventArgs(Me))
            Case "toolMoveUp"
                Me.sgMain.MoveSelectedDataRow(SmartGrid.MoveRowDirectionType.MoveUpByRow)
            Case "toolMoveDown"
                Me.sgMain.MoveSelectedDataRow(SmartGrid.MoveRowDirectionType.MoveDownByRow)
            Case "toolExpand"
                SmartListDialog.Display(Me)
        End Select

        ' Return the focus to the smart grid.
        Me.sgMain.Select()
    End Sub

    ''' <summary>
    ''' e.Handled is set first and reset only in Case Else, so keys this control acts on are
    ''' consumed and every other key reaches the grid's normal handling.
    ''' </summary>
    Private Sub sgMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sgMain.KeyDown
        e.Handled = True
        Select Case e.KeyData
            Case Keys.Insert
                RequestAdd()
            Case Keys.F2
                RequestRename()
            ' The sum of these two Keys values is the KeyData for Alt+Enter.
            Case Keys.Enter + Keys.Alt
                RequestEdit()
            Case Keys.Delete
                RequestDelete()

            Case Else
                e.Handled = False
        End Select
    End Sub

#End Region
    ''' <summary>
    ''' Keeps the inner grid's enabled state in step with the control's.
    ''' </summary>
    Private Sub SmartList_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        sgMain.Enabled = Me.Enabled
    End Sub


    ''' <summary>
    ''' Edits made directly in the grid are saved to the collection immediately.
    ''' </summary>
    Private Sub sgMain_ManualDataChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles sgMain.ManualDataChanged
        Items.Save()
    End Sub

    Private Sub sgMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles sgMain.DoubleClick
        RequestEdit()
    End Sub

    ''' <summary>
    ''' In the NotInitialized and NoData states the label shows the matching message, but only when
    ''' that message is not empty. The grid is hidden whenever the label is visible. For example,
    ''' NoData with EmptyDataMessage "" leaves the label hidden and the grid shown.
    ''' </summary>
    Private Sub sgMain_DataStateChanged(ByVal Sender As Object, ByVal e As BriroZo.Controls.SmartGrid.DataStateEventArgs) Handles sgMain.DataStateChanged
        With Me.lblMessage
            Select Case e.DataState
                Case SmartGrid.DataStateEnum.NotInitialized
                    .BackColor = SystemColors.Control
                    .Text = _NotInitializedMessage
                    .Visible = .Text.Length > 0

                Case SmartGrid.DataStateEnum.NoData
                    .BackColor = SystemColors.Window
                    .Text = _EmptyDataMessage
                    .Visible = .Text.Length > 0

                Case SmartGrid.DataStateEnum.HasData
                    .Visible = False

            End Select
            Me.sgMain.Visible = Not .Visible
        End With


    End Sub

#Region "General (May not apply to all SmartList Types)"

#Region "RequestAdd"
    ''' <summary>
    ''' The new item goes just after the selection; selected index 2 gives NewPos 3, and index -1
    ''' gives 0, the top. AddSimpleByName adds through Functions.SimpleAdd and selects the new item
    ''' when a key comes back. RequestAdd leaves the work to the host through AddRequested. Any
    ''' other mode does nothing.
    ''' </summary>
    Public Sub RequestAdd()
        If Items Is Nothing Then Exit Sub

        With Items
            Dim NewPos As Integer = sgMain.SelectedDataRowIndex + 1

            Select Case .SupportedAddMode

                Case SupportedAddMode.AddSimpleByName
                    Dim NewItemKey As String = Functions.SimpleAdd(Items, NewPos)
                    If NewItemKey IsNot Nothing Then Me.SelectedItem = _
                        Items(NewItemKey)

                Case SupportedAddMode.RequestAdd
                    RaiseEvent AddRequested(Items, NewPos)


            End Select
        End With
    End Sub
#End Region

#Region "RequestEdit"
    ''' <summary>
    ''' The selected item's SupportedEditMode decides the action. Rename mode goes through
    ''' RequestRename, so F2 and edit can share one path. RequestEdit mode raises EditRequested for
    ''' the host. Any other mode does nothing.
    ''' </summary>
    Public Sub RequestEdit()
        If Me.SelectedItem Is Nothing Then Exit Sub

        With Me.SelectedItem
            Select Case .SupportedEditMode

                Case SupportedEditMode.Rename
                    RequestRename()

                Case SupportedEditMode.RequestEdit
                    RaiseEvent EditRequested(Me.SelectedItem)

            End Select
        End With
    End Sub
#End Region

#Region "RequestRename"
    ''' <summary>
    ''' The selected item's SupportedRenameMode decides between Functions.SimpleRename and raising
    ''' RenameRequested for the host; any other mode does nothing.
    ''' </summary>
    Public Sub RequestRename()
        If Me.SelectedItem Is Nothing Then Exit Sub

        With Me.SelectedItem
            Select Case .SupportedRenameMode

                Case SupportedRenameMode.RenameSimple
                    Functions.SimpleRename(Me.SelectedItem)

                Case SupportedRenameMode.RequestRename
                    RaiseEvent RenameRequested(Me.SelectedItem)

            End Select
        End With
    End Sub
#End Region

#Region "RequestDelete"
    ''' <summary>
    ''' SelectedItemChanged is raised only when the delete helper reports success, so listeners
    ''' learn about the new selection; a mode not matched here leaves bSuccess False and raises
    ''' nothing.
    ''' </summary>
    Public Sub RequestDelete()
        If Me.SelectedItem Is Nothing Then Exit Sub

        Dim bSuccess As Boolean = False

        With Me.SelectedItem
            Select Case .SupportedDeleteMode

                Case SupportedDeleteMode.DeleteSimple
                    bSuccess = Functions.SimpleDelete(Me.SelectedItem)

                Case SupportedDeleteMode.RequestDelete
                    bSuccess = Functions.ConfirmDelete(ParentForm, Me.SelectedItem)

            End Select
        End With

        If bSuccess Then RaiseEvent SelectedItemChanged(Me, New IVBaseItemEventArgs(Me))

    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Recomputes tool enablement from the collection and the selected row; it is skipped at design
    ''' time. Add and Expand need only a collection, while Edit, Move/Copy and Delete also need a
    ''' selected row.
    ''' </summary>
    Private Sub UpdateToolbar()
        If Utils.IsDesignTime() Then Exit Sub

        Dim bEnabled As Boolean
        Dim iRow As Integer

        With Me.sgMain
            iRow = .SelectedDataRowIndex

            Dim bHasItems As Boolean = Not _Items Is Nothing
            Me._ActiveBarHelper.Tools("toolAdd").Enabled = bHasItems

            bEnabled = bHasItems AndAlso (iRow >= 0)
            Me._ActiveBarHelper.Tools("toolEdit").Enabled = bEnabled
            Me._ActiveBarHelper.Tools("toolMoveCopy").Enabled = bEnabled
            Me._ActiveBarHelper.Tools("toolDelete").Enabled = bEnabled

            If RowOrderMode = SmartGrid.RowOrderModeEnum.SortOrder Then
                With Me._ActiveBarHelper
                    ' Move Up needs a row above the selection and Move Down a row below. With 5
                    ' rows and row 4 selected, Up is enabled and Down is not, since 4 < 4 is
                    ' false.
                    .Tools("toolMoveUp").Enabled = bHasItems AndAlso (iRow > 0)
                    .Tools("toolMoveDown").Enabled = bHasItems AndAlso (iRow >= 0 AndAlso iRow < Me.sgMain.DataRowCount - 1)
                End With
            End If

            Me._ActiveBarHelper.Tools("toolExpand").Enabled = bHasItems

        End With
    End Sub

End Class
