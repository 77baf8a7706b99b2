''' <summary>
''' Shows a DataTable in a C1FlexGrid (flexMain) and tracks which data row is selected, raising
''' events when the selection, the data state or the row order changes. Assigning DataTable rebinds
''' the grid with redraw and events suspended, can format columns from schema extended properties,
''' then forces a selection event and reports the data state. In Manual row order mode, a
''' left-button drag moves table rows through Utils.Data.MoveRow as the pointer crosses cells, and
''' Ctrl+navigation keys do the same through MoveSelectedDataRow and TargetRowIndex.
''' LastDataRowIndex is shared by the selection, drag and move code; CheckForSelChange compares
''' against it so that a selection event is raised only when the selected data row really changes.
''' Grid rows convert to view positions by subtracting the fixed rows, and view positions convert to
''' DataTable.Rows positions by a reference scan.
''' </summary>
<System.ComponentModel.DefaultEvent("SelectedDatarowChanged")> _
Public Class SmartGrid

    ''' <summary>
    ''' ReportDataState picks a state: NotInitialized when no table is assigned, EmptyData when the
    ''' grid has no rows below the fixed rows, DataPresent otherwise.
    ''' </summary>
    Public Enum DataStateEnum
        NotInitialized
        EmptyData
        DataPresent
        ' Other names the lists use (DorraNex.Common.Controls SmartList) for the same states.
        NoData = EmptyData
        HasData = DataPresent
    End Enum
    ''' <summary>
    ''' The RowOrderMode setter turns these into grid sorting settings; Manual also enables dragging
    ''' rows and the Ctrl-key moves.
    ''' </summary>
    Public Enum RowOrderModeEnum
        None
        Sort
        Manual
        ' Other names the lists' designers use (DorraNex.Common.Controls, DorraNex.Commercial.Desktop) for the same modes.
        NotAllowed = None
        Disabled = None
        Alphabetical = Sort
        SortOrder = Manual
        RowOrderMove = Manual
    End Enum
    ''' <summary>
    ''' TargetRowIndex turns each direction into a target index; the page moves step by the number
    ''' of visible rows less one.
    ''' </summary>
    Public Enum MoveRowDirectionType
        MoveUpByRow
        MoveDownByRow
        MoveUpByPage
        MoveDownByPage
        MoveToTop
        MoveToBottom
    End Enum

#Region "Declarations"
    ''' <summary>
    ''' Raised only when a left click on a Boolean column flips the cell value.
    ''' </summary>
    Public Event ManualDataChanged(ByVal Sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised from CheckForSelChange; it carries the selected row and its position in
    ''' DataTable.Rows, not its position in the grid.
    ''' </summary>
    Public Event SelectedDataRowChanged(ByVal Sender As Object, ByVal e As DataRowEventArgs)
    ''' <summary>
    ''' Raised from ReportDataState only when the computed state differs from the last state it
    ''' reported.
    ''' </summary>
    Public Event DataStateChanged(ByVal Sender As Object, ByVal e As DataStateEventArgs)
    ''' <summary>
    ''' Raised when a drag ends, after MoveSelectedDataRow, and after MoveRow.
    ''' </summary>
    Public Event RowOrderChanged(ByVal Sender As Object, ByVal e As DataRowEventArgs)
    ''' <summary>
    ''' Raised once for each cell a drag crosses, and once just before RowOrderChanged in
    ''' MoveSelectedDataRow.
    ''' </summary>
    Public Event RowOrderChanging(ByVal Sender As Object, ByVal e As DataRowEventArgs)

    ''' <summary>
    ''' Nothing means no binding; DataRowCount returns -1 and ReportDataState reports NotInitialized
    ''' in that case.
    ''' </summary>
    Private _DataTable As DataTable = Nothing
    ''' <summary>
    ''' Both are set on a left mouse down; LastCell then follows the pointer during a drag so each
    ''' move starts from the previous cell, while StartCell stays for the double-click handler.
    ''' </summary>
    Private StartCell, LastCell As FlexCell
    ''' <summary>
    ''' True only from a left mouse down over data in Manual mode until MouseUp or loss of focus.
    ''' </summary>
    Private Dragging As Boolean = False
    Private _RowOrderMode As RowOrderModeEnum
    Private _AutoFormatFromSchema As Boolean = True
    Private _SuspendEvents As Boolean = False
    Private _AllowEdits As Boolean
    ''' <summary>
    ''' Starts at -2 so the first comparison in CheckForSelChange differs even from -1, the value
    ''' for no selection.
    ''' </summary>
    Private LastDataRowIndex As Integer
    ''' <summary>
    ''' Kept apart from the grid's color because UpdateBackColor replaces the grid color with
    ''' SystemColors.Control while the control is disabled.
    ''' </summary>
    Private _BackColor As Color
    ''' <summary>
    ''' Read only when a DataTable is assigned, where it sets one header row or none.
    ''' </summary>
    Private _ShowColHeaders As Boolean = False
    Protected _AutoCheckColName As String = String.Empty
    ''' <summary>
    ''' DataRowIndex holds whatever the raiser supplies: SelectedDataRowIndex in most places, the
    ''' index returned by Utils.Data.MoveRow in MoveSelectedDataRow.
    ''' </summary>
    Public Class DataRowEventArgs
        Inherits EventArgs
        Public ReadOnly DataRow As DataRow
        Public ReadOnly DataRowIndex As Integer

        Public Sub New(ByVal DataRow As DataRow, ByVal DataRowIndex As Integer)
            Me.DataRow = DataRow
            Me.DataRowIndex = DataRowIndex
        End Sub
    End Class

    Public Class DataStateEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Left as NotInitialized when the parameterless constructor is used.
        ''' </summary>
        Public DataState As DataStateEnum = DataStateEnum.NotInitialized

        Public Sub New()
        End Sub

        Public Sub New(ByVal DataState As DataStateEnum)
            Me.DataState = DataState
        End Sub
    End Class

#End Region


    'Create constructor
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        '**************************************************************
        Me._BackColor = flexMain.BackColor
        With Me.flexMain
            ' In the designer a small sample grid is shown; at run time the grid keeps only its
            ' fixed rows and no columns until a DataTable is assigned.
            If Utils.Development.IsDesignTime Then
                .Rows.Count = 4
                .Cols.Count = 2
                .Item(2, 1) = "Sample Text"
            Else
                .Rows.Count = .Rows.Fixed
                .Cols.Count = 0
            End If
        End With
        ' Value -2 is the start value that makes the first selection check raise an event.
        LastDataRowIndex = -2

    End Sub

    '------------------------------------------------------------------------
    'PROPERTIES
    '------------------------------------------------------------------------
    'Autocheck properties
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), System.ComponentModel.DefaultValue(""), System.ComponentModel.Browsable(True), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> Public Property AutoCheckColName() As String
        Get
            Return _AutoCheckColName
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes an empty string so the double-click handler can test Length without
            ' a null check, and trimming keeps stray spaces from defeating the column name lookup.
            If Value Is Nothing Then
                _AutoCheckColName = String.Empty
            Else
                _AutoCheckColName = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passed straight to the grid; FormatFromSchema can also set it from a column's "springcol"
    ''' extended property.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> Public Property SpringColName() As String
        Get
            Return flexMain.SpringColName
        End Get
        Set(ByVal Value As String)
            flexMain.SpringColName = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> Public Property ExtendLastCol() As Boolean
        Get
            Return flexMain.ExtendLastCol
        End Get
        Set(ByVal Value As Boolean)
            flexMain.ExtendLastCol = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY AllowEdits - 
    'Get or set whether to allow edits.
    Public Property AllowEdits() As Boolean
        Get
            Return Me._AllowEdits
        End Get
        Set(ByVal Value As Boolean)
            ' Read only in the mouse down handler, where it allows Boolean cells to be flipped by
            ' a click.
            Me._AllowEdits = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY AutoFormatFromSchema - 
    'Get or set whether columns are formatted from the table schema.
    <System.ComponentModel.DefaultValue(True)> Public Property AutoFormatFromSchema() As Boolean
        Get
            Return Me._AutoFormatFromSchema
        End Get
        Set(ByVal Value As Boolean)
            ' Read only when a DataTable is assigned, so changing it later does not reformat the
            ' current columns.
            Me._AutoFormatFromSchema = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY GridDirection - 
    'Get or set border direction.
    Public Property GridDirection() As C1.Win.C1FlexGrid.BorderDirEnum
        Get
            Return Me.flexMain.Styles.Normal.Border.Direction
        End Get
        Set(ByVal Value As C1.Win.C1FlexGrid.BorderDirEnum)
            ' Changes the border of the grid's Normal style.
            With Me.flexMain.Styles
                .Normal.Border.Direction = Value
            End With
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY GridStyle - 
    'Get or set border style.
    Public Property GridStyle() As C1.Win.C1FlexGrid.BorderStyleEnum
        Get
            Return Me.flexMain.Styles.Normal.Border.Style
        End Get
        Set(ByVal Value As C1.Win.C1FlexGrid.BorderStyleEnum)
            With Me.flexMain.Styles
                .Normal.Border.Style = Value
            End With
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY GridColor - 
    'Get or set border color.
    Public Property GridColor() As System.Drawing.Color
        Get
            Return Me.flexMain.Styles.Normal.Border.Color
        End Get
        Set(ByVal Value As System.Drawing.Color)
            With Me.flexMain.Styles
                .Normal.Border.Color = Value
            End With
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY BorderStyle - 
    'Get or set border style.
    Public Shadows Property BorderStyle() As C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum
        Get
            Return Me.flexMain.BorderStyle
        End Get
        Set(ByVal Value As C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
            Me.flexMain.BorderStyle = Value
        End Set
    End Property


    '------------------------------------------------------------------------
    'PROPERTY ShowColHeaders - 
    'Get or set col. header visibility.
    Public Property ShowColHeaders() As Boolean
        Get
            Return Me._ShowColHeaders
        End Get

        Set(ByVal Value As Boolean)
            ' Only stored; the header row count changes when the next DataTable is assigned.
            Me._ShowColHeaders = Value
            If Utils.Development.IsDesignTime Then Exit Property
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY ForeColor - 
    'Get or set foreground color.
    Public Overrides Property ForeColor() As System.Drawing.Color
        Get
            Return Me.flexMain.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.flexMain.ForeColor = Value
        End Set
    End Property


    '------------------------------------------------------------------------
    'PROPERTY ShowSelection - 
    'Get or set selection display
    Public Property ShowSelection() As C1.Win.C1FlexGrid.HighLightEnum
        Get
            Return Me.flexMain.HighLight
        End Get
        Set(ByVal Value As C1.Win.C1FlexGrid.HighLightEnum)
            Me.flexMain.HighLight = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY AllowColumnSizing - 
    'Get or set whether clumns can be sized by the user
    Public Property AllowColumnSizing() As Boolean
        Get
            ' True only when resizing is exactly Columns; any other grid setting reads as False.
            Return Me.flexMain.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Columns
        End Get
        Set(ByVal Value As Boolean)
            ' IIf returns Object, so CInt converts the chosen enum value back before assignment.
            Me.flexMain.AllowResizing = CInt(IIf(Value, C1.Win.C1FlexGrid.AllowResizingEnum.Columns, C1.Win.C1FlexGrid.AllowResizingEnum.None))
        End Set
    End Property

    Public Property AllowColumnReordering() As Boolean
        Get
            Return Me.flexMain.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Columns
        End Get
        Set(ByVal Value As Boolean)
            ' Same pattern as AllowColumnSizing, applied to column dragging.
            Me.flexMain.AllowDragging = CInt(IIf(Value, C1.Win.C1FlexGrid.AllowDraggingEnum.Columns, C1.Win.C1FlexGrid.AllowDraggingEnum.None))
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY DataRowCount -
    'Get number of rows under control of dataview.
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property DataRowCount() As Integer
        Get
            ' -1 tells "no table" apart from an empty table; otherwise it counts grid rows below
            ' the fixed rows, e.g. 11 rows with 1 header row gives 10.
            If Me._DataTable Is Nothing Then Return -1 Else With Me.flexMain.Rows : Return .Count - .Fixed : End With
        End Get
    End Property

    '------------------------------------------------------------------------
    'PROPERTY DataTable -
    'Get or set data table.
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> Public Property DataTable() As System.Data.DataTable
        Get
            Return Me._DataTable
        End Get
        Set(ByVal Value As System.Data.DataTable)
            ' Assigning the same reference does nothing, so no events are raised.
            If Value Is _DataTable Then Exit Property

            ' Assign new datatable ref
            Me._DataTable = Value

            ' Handle the change
            With Me.flexMain
                ' Redraw and events stay off while rebinding, so selection changes made by the
                ' grid during the rebind raise no SelectedDataRowChanged.
                .Redraw = False
                Me.SuspendEvents = True

                ' Reset flex grid
                .DataSource = _DataTable
                ' With no table the grid is cleared completely, header row included.
                If _DataTable Is Nothing Then
                    .Rows.Fixed = 0
                    .Rows.Count = 0
                    .Cols.Count = 0
                Else
                    ' IIf yields Object, converted to the row count; 1 when headers are shown,
                    ' else 0.
                    .Rows.Fixed = IIf(_ShowColHeaders, 1, 0)
                    If _AutoFormatFromSchema Then SmartGrid.FormatFromSchema(Me.flexMain, _DataTable)
                End If

                ' SuspendEvents must be turned off before the forced check; the forced event then
                ' reports the selection in the new table even if its index equals the old one.
                .Redraw = True
                Me.SuspendEvents = False
                Me.CheckForSelChange(True)
            End With
            ' Runs after rebinding so DataRowCount already reflects the new table.
            Me.ReportDataState()
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY RowOrderMode -
    'Get or set rowordering mode.    
    Public Property RowOrderMode() As RowOrderModeEnum
        Get
            Return Me._RowOrderMode
        End Get
        Set(ByVal Value As RowOrderModeEnum)
            Me._RowOrderMode = Value

            ' Manual turns header sorting off as None does; dragging and the Ctrl-key moves test
            ' RowOrderMode on their own.
            Select Case Me._RowOrderMode
                Case RowOrderModeEnum.None
                    Me.flexMain.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
                Case RowOrderModeEnum.Manual
                    Me.flexMain.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
                Case RowOrderModeEnum.Sort
                    Me.flexMain.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.Free
            End Select
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY SuspendEvents -
    'Get or set whether the selected dataview row changed event should be raised.
    Public Property SuspendEvents() As Boolean
        Get
            Return Me._SuspendEvents
        End Get
        Set(ByVal Value As Boolean)
            ' Redraw follows this flag, so turning SuspendEvents off also turns redraw back on.
            Me._SuspendEvents = Value
            Me.flexMain.Redraw = Not Me._SuspendEvents
        End Set
    End Property


    '------------------------------------------------------------------------
    'PROPERTY SelectedDataRowIndex -
    'Get or set selected datarow via index.
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public Property SelectedDataRowIndex() As Integer
        Get
            ' Safety
            Dim dr As DataRow = Me.SelectedDataRow
            ' No table, no selection or an out-of-range view position all give -1.
            If dr Is Nothing Then Return -1

            ' Return index of the table row that is selected
            For intIndex As Integer = 0 To Me.DataTable.Rows.Count - 1
                If Me.DataTable.Rows.Item(intIndex) Is dr Then Return intIndex
            Next intIndex

            Return -1
        End Get
        Set(ByVal Value As Integer)
            With Me.flexMain
                Dim ndrv As DataView, ndr As DataRow
                ' A negative value clears the selection; a table row hidden from the view also
                ' ends at -1.
                If Value >= 0 Then
                    ndr = Me.DataTable.Rows(Value)
                    ndrv = Me.DataTable.DefaultView
                    For intIndex As Integer = 0 To ndrv.Count - 1
                        ' E.g. table row 5 at view position 2 with one header row selects grid row
                        ' 3.
                        If ndrv(intIndex).Row Is ndr Then .Row = .Rows.Fixed + intIndex : Exit Property
                    Next intIndex
                End If

                .Row = -1
            End With
        End Set
    End Property


    '------------------------------------------------------------------------
    'PROPERTY SelectedGridRowIndex -
    'Get or set selected row index via flexgrid.row property.
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> Public Property SelectedGridRowIndex() As Integer
        Get
            ' Raw grid row, fixed rows included.
            Return Me.flexMain.Row
        End Get
        Set(ByVal Value As Integer)
            Me.flexMain.Row = Value
        End Set
    End Property


    '------------------------------------------------------------------------
    'PROPERTY SelectedViewRowIndex -
    'Get or set selected row index via dataview.
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> Public Property SelectedViewRowIndex() As Integer
        Get
            With Me.flexMain
                ' With no selection the grid row is -1, so with one header row this gives -2.
                Return .Row - .Rows.Fixed
            End With
        End Get
        Set(ByVal Value As Integer)
            With Me.flexMain
                ' E.g. view position 0 with one header row selects grid row 1.
                .Row = .Rows.Fixed + Value
            End With
        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY SelectedDataRow -
    'Get currently selected datarow.
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> Public ReadOnly Property SelectedDataRow() As DataRow
        Get
            ' Any failure, such as no table or a negative or out-of-range position, returns
            ' Nothing instead of throwing; the view position is used as an index into DefaultView.
            Try
                Return Me.DataTable.DefaultView(Me.SelectedViewRowIndex).Row
            Catch
                Return Nothing
            End Try
        End Get
    End Property
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return Me._BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me._BackColor = Value
            ' Applies the color at once unless the control is disabled at run time.
            Me.UpdateBackColor()
        End Set
    End Property

    '------------------------------------------------------------------------
    'EVENT flexMain_BeforeMouseDown
    Private Sub flexMain_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles flexMain.BeforeMouseDown
        ' Other buttons leave StartCell and LastCell as they were.
        If e.Button <> MouseButtons.Left Then Exit Sub
        Me.StartCell = New SmartGrid.FlexCell(Me.flexMain, Me.flexMain.HitTest(e.X, e.Y))
        Me.LastCell = Me.StartCell
        ' Clicks on fixed rows or columns keep the grid's own handling, such as header sorting.
        If Not Me.StartCell.OverDataArea Then Exit Sub
        ' The grid's own mouse handling is cancelled; the cell is selected explicitly further
        ' down.
        e.Cancel = True
        Me.flexMain.Focus()
        ' If focus did not reach the grid, the click stops here without flipping or dragging.
        If Not Me.ActiveControl Is Me.flexMain Then Exit Sub
        ' The grid column number is used as the index into DataTable.Columns.
        If Me.AllowEdits AndAlso Me.DataTable.Columns(Me.StartCell.Column).DataType.Equals(GetType(System.Boolean)) Then
            ' Flips the cell through the grid with Not on its current value.
            Me.flexMain(Me.StartCell.Row, Me.StartCell.Column) = Not Me.flexMain(Me.StartCell.Row, Me.StartCell.Column)
            RaiseEvent ManualDataChanged(Me, New EventArgs)
        End If
        If Me.RowOrderMode = RowOrderModeEnum.Manual Then Me.Dragging = True
        ' Selects the clicked cell and brings it into view, which leads to CheckForSelChange
        ' through RowColChange.
        Me.flexMain.Select(Me.StartCell.Row, Me.StartCell.Column, True)
    End Sub

    '------------------------------------------------------------------------
    'EVENT flexMain_MouseMove 
    Private Sub flexMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flexMain.MouseMove
        If Not Me.Dragging Then Exit Sub 'only left-hand mouse-down moves allowed
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        ' Hit test at the pointer.
        Dim fcell As FlexCell = New SmartGrid.FlexCell(Me.flexMain, Me.flexMain.HitTest(e.X, e.Y))
        With fcell
            ' Over a header or outside the cells the drag continues but nothing moves.
            If Not .OverDataArea Then Exit Sub
            ' Structure Equals compares the row, column and grid fields; moving into another
            ' column of the same row still passes this check.
            If .Equals(Me.LastCell) Then Exit Sub

            ' Events stay off during the move so the reselection does not raise
            ' SelectedDataRowChanged.
            Me.SuspendEvents = True
            ' Passes the row positions of the cell under the pointer and of the previous cell,
            ' both counted below the fixed rows.
            Utils.Data.MoveRow(Me.DataTable, .DataRowIndex, Me.LastCell.DataRowIndex, True)

            'Reposition cursor
            Me.flexMain.Select(.Row, .Column, True)
            ' Recorded so the next CheckForSelChange compares against it.
            Me.LastDataRowIndex = .DataRowIndex
            Me.SuspendEvents = False

            RaiseEvent RowOrderChanging(Me, New SmartGrid.DataRowEventArgs(Me.SelectedDataRow, Me.SelectedDataRowIndex))
            ' The next move is measured from this cell.
            Me.LastCell = fcell
        End With
    End Sub

    '------------------------------------------------------------------------
    'EVENT flexMain_MouseUp 
    Private Sub flexMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flexMain.MouseUp
        ' MouseUp ends only a drag started in Manual mode; it raises RowOrderChanged even if no
        ' row was moved.
        If Not Me.Dragging Then Exit Sub
        Me.Dragging = False
        RaiseEvent RowOrderChanged(Me, New SmartGrid.DataRowEventArgs(Me.SelectedDataRow, Me.SelectedDataRowIndex))
    End Sub

    '------------------------------------------------------------------------
    'EVENT KeyDown 
    Private Sub flexMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flexMain.KeyDown
        ' Outside Manual mode keys reach the grid untouched.
        If Me.RowOrderMode <> RowOrderModeEnum.Manual Then Exit Sub
        ' Ctrl+navigation combinations are consumed here and do not reach the grid.
        e.Handled = True
        Select Case e.KeyData
            Case Keys.Control Or Keys.Up : Me.MoveSelectedDataRow(MoveRowDirectionType.MoveUpByRow)
            Case Keys.Control Or Keys.Down : Me.MoveSelectedDataRow(MoveRowDirectionType.MoveDownByRow)
            Case Keys.Control Or Keys.PageUp : Me.MoveSelectedDataRow(MoveRowDirectionType.MoveUpByPage)
            Case Keys.Control Or Keys.PageDown : Me.MoveSelectedDataRow(MoveRowDirectionType.MoveDownByPage)
            Case Keys.Control Or Keys.Home : Me.MoveSelectedDataRow(MoveRowDirectionType.MoveToTop)
            Case Keys.Control Or Keys.End : Me.MoveSelectedDataRow(MoveRowDirectionType.MoveToBottom)
            ' Other keys are left unhandled and forwarded to this control's KeyDown handlers.
            Case Else : e.Handled = False : MyBase.OnKeyDown(e)
        End Select
    End Sub

    '------------------------------------------------------------------------
    'EVENT flexMain_RowColChange 
    Private Sub flexMain_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexMain.RowColChange
        ' Fires for column changes too; CheckForSelChange filters out moves within the same data
        ' row.
        Me.CheckForSelChange()
    End Sub

    '------------------------------------------------------------------------
    'EVENT flexMain_DoubleClick 
    Private Sub flexMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexMain.DoubleClick
        ' An empty name turns the double-click toggle off.
        If Me.AutoCheckColName.Length = 0 Then Exit Sub
        ' StartCell is from the last left mouse down; row -1 means the click was outside the rows.
        If Me.StartCell.Row = -1 Then Exit Sub

        Dim dr As DataRow = Me.SelectedDataRow
        If dr Is Nothing Then Exit Sub

        ' Skips the check column itself, since a click there may already have flipped it in the
        ' mouse down handler; the cell is addressed by column name.
        If Me.DataTable.Columns.Contains(Me.AutoCheckColName) AndAlso Me.StartCell.Column <> Me.DataTable.Columns(Me.AutoCheckColName).Ordinal Then
            Me.flexMain(Me.StartCell.Row, Me.AutoCheckColName) = Not Me.flexMain(Me.StartCell.Row, Me.AutoCheckColName)
        End If
    End Sub

    '------------------------------------------------------------------------
    'EVENT flexMain_KeyPress 
    Private Sub flexMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles flexMain.KeyPress
        ' Forwards typed characters so handlers of this control's KeyPress see them.
        MyBase.OnKeyPress(e)
    End Sub

    '------------------------------------------------------------------------
    'EVENT flexMain_AfterSort 
    Private Sub flexMain_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles flexMain.AfterSort
        ' Sorting moves the selected row to another view position, so the selection is checked
        ' again.
        Me.CheckForSelChange()
    End Sub

    '------------------------------------------------------------------------
    'EVENT flexMain_AfterDataRefresh 
    Private Sub flexMain_AfterDataRefresh(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles flexMain.AfterDataRefresh
        ' Rows added or removed in the table can change the data state.
        Me.ReportDataState()
    End Sub

    '------------------------------------------------------------------------
    'EVENT EnabledChanged
    Private Sub SmartGrid_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        ' The back color depends on Enabled, so it is reapplied.
        Me.UpdateBackColor()
    End Sub

    '------------------------------------------------------------------------
    'EVENT LostFocus
    Private Sub SmartGrid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' A drag cut off by focus loss ends without RowOrderChanged, because MouseUp then exits
        ' early.
        Me.Dragging = False
    End Sub

    '------------------------------------------------------------------------
    'FUNCTION MoveSelectedDataRow
    Public Function MoveSelectedDataRow(ByVal Direction As MoveRowDirectionType)
        Dim intOldIndex As Integer, intNewIndex As Integer
        With Me.flexMain
            ' Table position of the selection; TargetRowIndex clamps it against the grid's row
            ' count, e.g. position 5 moved up one row gives 4.
            intOldIndex = Me.SelectedDataRowIndex
            intNewIndex = TargetRowIndex(intOldIndex, Direction)

            Me.SuspendEvents = True
            ' The index returned by Utils.Data.MoveRow is the one used for reselecting and for the
            ' events.
            intNewIndex = Utils.Data.MoveRow(Me.DataTable, intOldIndex, intNewIndex, True)

            'Reposition cursor
            .Select(intNewIndex + .Rows.Fixed, .LeftCol, True)

            ' Set explicitly, so the move raises no SelectedDataRowChanged once events resume.
            Me.LastDataRowIndex = intNewIndex
            Me.SuspendEvents = False

            ' One args object serves both events.
            Dim args As New SmartGrid.DataRowEventArgs(Me.SelectedDataRow, intNewIndex)
            RaiseEvent RowOrderChanging(Me, args)
            RaiseEvent RowOrderChanged(Me, args)
        End With
    End Function

    'FUNCTION TargetRowIndex: where a move in Direction takes the data row at OldIndex
    Private Function TargetRowIndex(ByVal OldIndex As Integer, ByVal Direction As MoveRowDirectionType) As Integer
        With Me.flexMain
            ' Visible rows less one, e.g. TopRow 1 and BottomRow 20 give 18.
            Dim intPageSize As Integer = .BottomRow - .TopRow - 1
            ' Last valid position, e.g. 11 grid rows with 1 header row give 9.
            Dim intRowCount As Integer = .Rows.Count - .Rows.Fixed - 1

            Select Case Direction
                Case MoveRowDirectionType.MoveUpByRow : Return System.Math.Max(OldIndex - 1, 0)
                Case MoveRowDirectionType.MoveDownByRow : Return System.Math.Min(OldIndex + 1, intRowCount)
                ' E.g. position 3 with page size 18 gives Max(-15, 0) = 0.
                Case MoveRowDirectionType.MoveUpByPage : Return System.Math.Max(OldIndex - intPageSize, 0)
                Case MoveRowDirectionType.MoveDownByPage : Return System.Math.Min(OldIndex + intPageSize, intRowCount)
                Case MoveRowDirectionType.MoveToTop : Return 0
                ' A direction outside the enum matches no Case, and the function returns 0, the
                ' top.
                Case MoveRowDirectionType.MoveToBottom : Return intRowCount
            End Select
        End With
    End Function

    '------------------------------------------------------------------------
    'FUNCTION MoveRow
    Public Function MoveRow(ByVal RowIndex As Integer, ByVal Direction As Integer) As Integer
        ' Direction is an Integer converted to the enum, so 0 means MoveUpByRow up to 5 for
        ' MoveToBottom.
        Dim intNewIndex As Integer = TargetRowIndex(RowIndex, Direction)

        ' Unlike MoveSelectedDataRow, events stay on and the selection is not moved with the row.
        intNewIndex = Utils.Data.MoveRow(Me.DataTable, RowIndex, intNewIndex, True)
        Me.LastDataRowIndex = intNewIndex
        ' Only RowOrderChanged is raised, and its args describe the current selection, which need
        ' not be the moved row.
        RaiseEvent RowOrderChanged(Me, New SmartGrid.DataRowEventArgs(Me.SelectedDataRow, Me.SelectedDataRowIndex))
        Return intNewIndex
    End Function

    '------------------------------------------------------------------------
    'PROPERTY Text -
    'Disable this property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> Public Overrides Property Text() As String
        Get

        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    '------------------------------------------------------------------------
    'PROPERTY BackgroundImage -
    'Disable this property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> Public Overrides Property BackgroundImage() As System.Drawing.Image
        Get

        End Get
        Set(ByVal Value As System.Drawing.Image)

        End Set
    End Property

    '------------------------------------------------------------------------
    'PRIVATE SUB UpdateBackColor()
    'Update back color
    Private Sub UpdateBackColor()
        ' In the designer the chosen color always shows; a disabled control at run time takes
        ' SystemColors.Control.
        Dim clr As System.Drawing.Color = IIf((Me.Enabled OrElse Utils.Development.IsDesignTime), Me._BackColor, SystemColors.Control)
        Me.flexMain.BackColor = clr
        ' The area below the last row gets the same color.
        Me.flexMain.Styles.EmptyArea.BackColor = clr
    End Sub

    '------------------------------------------------------------------------
    'PRIVATE SUB CheckForSelChange()
    'Check for a data selection change has occured
    Private Sub CheckForSelChange(Optional ByVal ForceEvent As Boolean = False)
        ' E.g. moving from column 1 to column 2 of the same row keeps the index, so no event is
        ' raised.
        If Not ForceEvent AndAlso Me.SelectedDataRowIndex = Me.LastDataRowIndex Then Exit Sub
        ' Updated even while events are suspended, so a change made during suspension is not
        ' reported later.
        Me.LastDataRowIndex = Me.SelectedDataRowIndex

        ' A forced check raises the event even while events are suspended.
        If ForceEvent OrElse Not Me.SuspendEvents Then
            RaiseEvent SelectedDataRowChanged(Me, New DataRowEventArgs(Me.SelectedDataRow, Me.SelectedDataRowIndex))
        End If
    End Sub

    '------------------------------------------------------------------------
    'PRIVATE SUB ReportDataState()
    'Report current datastate
    Private Sub ReportDataState(Optional ByVal Force As Boolean = False)
        ' A Static local keeps its value between calls per instance; -2 matches no state, so the
        ' first call always raises DataStateChanged.
        Static eDataState As DataStateEnum = -2
        Dim eNewDataState As DataStateEnum

        ' Cases are tried in order, so a missing table is reported before the row count is read.
        Select Case True
            Case Me._DataTable Is Nothing : eNewDataState = DataStateEnum.NotInitialized
            Case Me.DataRowCount = 0 : eNewDataState = DataStateEnum.EmptyData
            Case Else : eNewDataState = DataStateEnum.DataPresent
        End Select

        ' Force raises the event even if the state is unchanged.
        If (eDataState <> eNewDataState) Or Force Then
            eDataState = eNewDataState
            RaiseEvent DataStateChanged(Me, New DataStateEventArgs(eNewDataState))
        End If
    End Sub

    '------------------------------------------------------------------------
    'SUB FormatFromSchema -
    Public Shared Sub FormatFromSchema(ByVal FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal DataTable As DataTable)
        Dim col As C1.Win.C1FlexGrid.Column

        ' Grid columns are found by the DataColumn name.
        For Each dc As DataColumn In DataTable.Columns
            col = FlexGrid.Cols(dc.ColumnName)
            With dc
                If .ExtendedProperties.ContainsKey("hidden") Then
                ' Compared in upper case; "FALSE" shows the column and any other value hides it.
                Select Case .ExtendedProperties("hidden").ToUpper
                    Case "FALSE" : col.Visible = True
                    Case "RELEASE" : col.Visible = False
                    Case Else : col.Visible = False
                End Select
                End If
                If dc.Caption.Length Then col.Caption = dc.Caption
                ' CType converts the value to a width; a non-numeric value throws here, since this
                ' conversion is not caught.
                If .ExtendedProperties.ContainsKey("colwidth") Then col.Width = CType(.ExtendedProperties("colwidth"), Integer)
                If .Caption.Length > 0 Then col.Caption = .Caption
                If .ExtendedProperties.ContainsKey("textalign") Then
                    ' Parsed by enum member name; a value that fails to parse leaves the alignment
                    ' unchanged.
                    Try : col.TextAlign = CType([Enum].Parse(GetType(C1.Win.C1FlexGrid.TextAlignEnum), CStr(.ExtendedProperties("textalign"))), C1.Win.C1FlexGrid.TextAlignEnum)
                    Catch
                    End Try
                End If
                ' Same as textalign, applied to the column's header alignment.
                If .ExtendedProperties.ContainsKey("textalignfixed") Then
                    Try : col.TextAlignFixed = CType([Enum].Parse(GetType(C1.Win.C1FlexGrid.TextAlignEnum), CStr(.ExtendedProperties("textalignfixed"))), C1.Win.C1FlexGrid.TextAlignEnum)
                    Catch
                    End Try
                End If
                ' Any value marks the spring column; with several marked columns the last one
                ' wins, and DirectCast needs the grid to be a FlexGridEx.
                If .ExtendedProperties.ContainsKey("springcol") Then DirectCast(FlexGrid, FlexGridEx).SpringColName = dc.ColumnName
            End With
        Next
        ' Spring width is recomputed once, after all columns are formatted.
        If TypeOf FlexGrid Is FlexGridEx Then DirectCast(FlexGrid, FlexGridEx).UpdateSpringColWidth()
    End Sub

    '------------------------------------------------------------------------
    'STRUCT FlexCell
    Public Structure FlexCell
        ''' <summary>
        ''' Grid coordinates with fixed rows and columns included; readonly so the struct is a fixed
        ''' snapshot.
        ''' </summary>
        Public ReadOnly Row As Integer
        Public ReadOnly Column As Integer
        Public ReadOnly FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid

        Friend Sub New(ByVal FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal HTI As C1.Win.C1FlexGrid.HitTestInfo)
            Me.FlexGrid = FlexGrid
            Me.Row = HTI.Row
            Me.Column = HTI.Column
        End Sub

        Friend Sub New(ByVal FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Row As Integer, ByVal Column As Integer)
            Me.FlexGrid = FlexGrid
            Me.Row = Row
            Me.Column = Column
        End Sub

        'Determine whether cell is over data area
        Public ReadOnly Property OverDataArea() As Boolean
            Get
                With Me.FlexGrid
                    ' Checks only the lower bounds, e.g. with one header row, row 0 gives False
                    ' and row 1 gives True.
                    If Row < .Rows.Fixed OrElse Column < .Cols.Fixed Then Return False
                    Return True
                End With
            End Get
        End Property

        'Determine datarowindex represented by flexcell, return -1 if not in data range
        Public ReadOnly Property DataRowIndex() As Integer
            Get
                With Me.FlexGrid.Rows
                    If Row >= .Fixed Then
                        ' E.g. grid row 4 with one header row is view position 3.
                        Return Row - .Fixed
                    Else
                        Return -1
                    End If
                End With
            End Get
        End Property

        'Determine datacolumnindex represented by flexcell, return -1 if not in data range
        Public ReadOnly Property DataColumnIndex() As Integer
            Get
                With Me.FlexGrid.Cols
                    If Column >= .Fixed Then
                        ' E.g. grid column 2 with no fixed columns is data column 2.
                        Return Column - .Fixed
                    Else
                        Return -1
                    End If
                End With
            End Get
        End Property

        'return a meaningful string name
        Public Overrides Function ToString() As String
            ' Grid coordinates by default.
            Return ToString(False)
        End Function

        Public Overloads Function ToString(ByVal UseDataCoordinates As Boolean) As String
            ' E.g. row 4, column 2 with one header row and no fixed columns gives "[4, 2]", or
            ' "[3, 2]" with data coordinates.
            If UseDataCoordinates Then Return "[" & Me.DataRowIndex & ", " & Me.DataColumnIndex & "]" Else Return "[" & Me.Row & ", " & Me.Column & "]"
        End Function
    End Structure
End Class
