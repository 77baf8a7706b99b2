' Shows an annotated picture collection in a C1FlexGrid that is bound to the collection's
' DataTable and paints each row's thumbnail and name into column 2. The toolbar, the keyboard and
' mouse dragging all let the user add, rename, delete, annotate and reorder pictures. Assigning
' Items rebinds the grid through BindPictures, and most later actions finish with AutoSizeRows and
' UpdateToolbar so row heights and tool states keep up. Keyboard moves go through MovePicture.
' Mouse moves pass through BeforeMouseDown, MouseMove and MouseUp, which share Dragging, StartCell
' and LastCell. Both kinds of move end in SavePicturesCollection. Row changes raise
' SelectedDataRowChanged except while m_SupressRowChange is set during binding.
Imports System.ComponentModel
Imports BriroZo
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports ActiveBarLibrary
Imports Windows = System.Windows

Public Class AnnotatedPictureList
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' A grid cell position taken from a hit test or given directly. The grid is kept so that its
    ''' fixed row and column counts can turn grid coordinates into data coordinates. The default
    ''' structure Equals compares row, column and grid, which MouseMove relies on.
    ''' </summary>
    Public Structure FlexCell
        Public Row As Integer
        Public Column As Integer
        Private ReadOnly FlexGrid As C1FlexGrid

        Friend Sub New(ByVal FlexGrid As C1FlexGrid, ByVal HTI As HitTestInfo)
            Me.FlexGrid = FlexGrid
            Row = HTI.Row
            Column = HTI.Column
        End Sub

        Friend Sub New(ByVal FlexGrid As C1FlexGrid, ByVal Row As Integer, ByVal Column As Integer)
            Me.FlexGrid = FlexGrid
            Me.Row = Row
            Me.Column = Column
        End Sub

        ''' <summary>
        ''' False for header cells and for hit-test results outside the grid. Those have a row or
        ''' column below the fixed count, for example -1.
        ''' </summary>
        Public ReadOnly Property OverDataArea() As Boolean
            Get
                With FlexGrid
                    If (Row < .Rows.Fixed) OrElse (Column < .Cols.Fixed) Then Return False
                    Return True
                End With
            End Get
        End Property

        ''' <summary>
        ''' With one fixed row, grid row 3 gives data row 2, and grid row 0 (the header) gives -1.
        ''' </summary>
        Public ReadOnly Property DataRowIndex() As Integer
            Get
                With FlexGrid.Rows
                    If (Row >= .Fixed) Then Return Row - .Fixed
                    Return -1
                End With
            End Get
        End Property

        Public ReadOnly Property DataColumnIndex() As Integer
            Get
                With FlexGrid.Cols
                    If (Column >= .Fixed) Then Return Column - .Fixed
                    Return -1
                End With
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return ToString(False)
        End Function

        ''' <summary>
        ''' With one fixed row and one fixed column, cell (3, 2) prints as "[3, 2]" in grid
        ''' coordinates and as "[2, 1]" in data coordinates.
        ''' </summary>
        Public Overloads Function ToString(ByVal UseDataCoordinates As Boolean) As String
            If UseDataCoordinates Then
                Return "[" & CStr(DataRowIndex()) & ", " & CStr(DataColumnIndex()) & "]"
            Else
                Return "[" & CStr(Row) & ", " & CStr(Column) & "]"
            End If
        End Function
    End Structure

    ''' <summary>
    ''' Carries the table row, its index among data rows and the matching picture to
    ''' SelectedDataRowChanged handlers.
    ''' </summary>
    Public Class SelectedDataRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly SelectedDataRow As DataRow
        Public ReadOnly SelectedDataRowIndex As Integer
        Public ReadOnly SelectedItem As Common.Objects.IVBaseItem
        Public Sub New(ByVal SelectedDataRow As DataRow, ByVal SelectedDataRowIndex As Integer, ByVal SelectedItem As Common.Objects.IVBaseItem)
            Me.SelectedDataRow = SelectedDataRow
            Me.SelectedDataRowIndex = SelectedDataRowIndex
            Me.SelectedItem = SelectedItem
        End Sub
    End Class
    Public Delegate Sub SelectedDataRowChangedEventHandler(ByVal Sender As Object, ByVal e As SelectedDataRowChangedEventArgs)
    Public Event SelectedDataRowChanged As SelectedDataRowChangedEventHandler

    ''' <summary>
    ''' Called from RowColChange once the toolbar has been updated, so handlers see the new tool
    ''' states.
    ''' </summary>
    Protected Sub OnSelectedDataRowChanged(ByVal SelectedDataRow As DataRow, ByVal SelectedDataRowIndex As Integer, ByVal SelectedItem As Common.Objects.IVBaseItem)
        Dim args As New SelectedDataRowChangedEventArgs(SelectedDataRow, SelectedDataRowIndex, SelectedItem)
        RaiseEvent SelectedDataRowChanged(Me, args)
    End Sub

    ''' <summary>
    ''' Used by both RowOrderChanging and RowOrderChanged to report the selected row after a drag
    ''' step or at the end of a drag.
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

    Public Delegate Sub RowOrderChangingEventHandler(ByVal Sender As Object, ByVal e As DataRowEventArgs)
    Public Event RowOrderChanging As RowOrderChangingEventHandler

    Public Delegate Sub RowOrderChangedEventHandler(ByVal Sender As Object, ByVal e As DataRowEventArgs)
    Public Event RowOrderChanged As RowOrderChangedEventHandler

    ''' <summary>
    ''' Targets for MovePicture: single steps, page-sized steps, or the ends of the list.
    ''' </summary>
    Private Enum MoveRowDirectionType
        MoveUpByRow
        MoveDownByRow
        MoveUpByPage
        MoveDownByPage
        MoveToTop
        MoveToBottom
    End Enum

    ''' <summary>
    ''' Raised only when a click toggles a Boolean cell in BeforeMouseDown.
    ''' </summary>
    Public Event ManualDataChanged(ByVal Sender As Object, ByVal e As EventArgs)

    Private _Pictures As Objects.AnnotatedPicturesCollection
    ''' <summary>
    ''' Set for the duration of BindPictures so RowColChange events caused by rebinding do not read
    ''' from the table being swapped.
    ''' </summary>
    Private m_SupressRowChange As Boolean = False
    ''' <summary>
    ''' Backing field for SuspendEvents; setting that property also switches grid redrawing.
    ''' </summary>
    Private m_SuspendEvents As Boolean

    Private UCM_ADD As Integer = 1024, UCM_DELETE As Integer = 1025
    Private UCM_ANNOTATE As Integer = 1026, UCM_EXPAND As Integer = 1027
    Private LastDataRowIndex As Integer
    ''' <summary>
    ''' StartCell is where the left press landed; LastCell is the cell the dragged row currently
    ''' sits in and is compared on each mouse move.
    ''' </summary>
    Private StartCell, LastCell As FlexCell
    ''' <summary>
    ''' True from a left press on a data cell until the next mouse-up.
    ''' </summary>
    Private Dragging As Boolean = False
    Private _AutoSelectOnSave As Boolean = False


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.m_abHelper = New Common.Controls.ActiveBarHelper(Me.abMain, Nothing)
        ' UpdateToolbar, AllowExpand, AllowMoveCopy and ToolClicked look tools up by these exact
        ' names, so any rename has to be made everywhere.
        m_abHelper.AddCommonTools("toolAdd", "toolEdit", "toolDelete", "toolMoveCopy", "toolMoveUp", "toolMoveDown", "toolExpand")
        ' Keeps the panel disabled in the designer.
        Me.pnlMain.Enabled = Utils.IsRunTime

    End Sub

    Private WithEvents m_abHelper As Common.Controls.ActiveBarHelper
    ''' <summary>
    ''' Binding an empty or absent collection hides the grid entirely, which also keeps
    ''' OwnerDrawCell from looking up pictures in a missing collection.
    ''' </summary>
    Private Sub BindPictures()
        m_SupressRowChange = True
        With flexMain
            If _Pictures IsNot Nothing Then
                .DataSource = _Pictures.DataTable
                ' Binding gives two columns; the added third column is column 2, the one
                ' OwnerDrawCell paints thumbnails into and that selection and ShowCell target.
                If .Cols.Count = 2 Then .Cols.Add()
                .AutoSizeRows()
                .Enabled = True
                .Visible = True
            Else
                .DataSource = Nothing
                .Rows.Count = 0
                .Enabled = False
                .Visible = False
            End If
        End With
        m_SupressRowChange = False
        UpdateToolbar()
    End Sub

    Private Sub AddPicture()
        Dim od As New OpenFileDialog
        With od
            .Filter = "All Image Files (*.jpg;*.gif;*.bmp;*.png)|*.jpg;*gif;*.bmp;*.png;*.jpeg|All Files (*.*)|*.*"
            .FilterIndex = 0
        End With
        If od.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim FileName As String = od.FileName.Trim
            If FileName.Length = 0 Then Exit Sub

            ' Passes the index one past the current data row: with data row 2 selected it passes
            ' 3, and with no selection (-1) it passes 0. The grid is resized and the toolbar
            ' refreshed only when the editor returns OK.
            If Commercial.Controls.AnnotationEditor.Display(_Pictures, Me.SelectedDataRowIndex + 1, FileName, Me.ParentForm) = Windows.Forms.DialogResult.OK Then
                With flexMain
                    .AutoSizeRows()
                    .Select(0, 2, True)
                End With

                UpdateToolbar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The picture is found by the name in column 0 of the selected grid row, which is the key used
    ''' with the collection's Item.
    ''' </summary>
    Private Sub RenamePicture()
        If flexMain.RowSel < 0 Then Exit Sub
        Dim PictureName As String = flexMain(flexMain.RowSel, 0)
        Dim Picture As Objects.AnnotatedPicture = _Pictures.Item(PictureName)
        Dim NewName As String = InputBox("Enter a new name for this picture.", "Rename Picture", Picture.Name).Trim
        ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both leave the
        ' name unchanged.
        If NewName.Length = 0 Then Exit Sub
        Picture.Name = NewName
        flexMain.AutoSizeRows()
    End Sub

    Private Sub DeletePicture(Optional ByVal suppressPrompt As Boolean = False)
        If Me.SelectedDataRowIndex < 0 Then Exit Sub
        Dim PictureName As String = flexMain(Me.SelectedDataRowIndex, 0)
        Dim Picture As Objects.AnnotatedPicture = _Pictures.Item(PictureName)
        ' The picture decides how it is removed: SimpleDelete without asking, ConfirmDelete with
        ' the parent form as owner; any other mode removes nothing.
        Select Case Picture.SupportedDeleteMode
            Case Common.Enums.SupportedDeleteMode.SimpleDelete
                Common.Functions.SimpleDelete(Picture)
            Case Common.Enums.SupportedDeleteMode.ConfirmDelete
                Common.Functions.ConfirmDelete(Me.ParentForm, Picture)
        End Select
        flexMain.AutoSizeRows()
        Me.UpdateToolbar()
    End Sub

    Private Sub AnnotateSelectedPicture()
        Dim Row As Integer = Me.SelectedDataRowIndex
        ' -1 means there is no current row, so there is no picture to open.
        If Row = -1 Then Exit Sub
        Dim PictureName As String = flexMain(Row, 0).ToString

        Dim Picture As Objects.AnnotatedPicture = _Pictures.Item(PictureName)
        Commercial.Controls.AnnotationEditor.Display(Picture, Me.ParentForm)
    End Sub

    Private Sub ExpandPicture()
        Commercial.Controls.PictureListDialog.Display(Me)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Works out a target data index, moves the table row there, saves at once and reselects the
    ''' moved row. For example, if grid rows 1 to 10 are visible, PageSize is 10 - 1 - 1 = 8. With 5
    ''' data rows and one fixed row, MaxDataRowIndex is 6 - 1 - 1 = 4, so MoveDownByPage from index
    ''' 3 gives Min(11, 4) = 4.
    ''' </summary>
    Private Sub MovePicture(ByVal Direction As MoveRowDirectionType)
        Dim MaxDataRowIndex As Integer
        Dim PageSize As Integer
        With Me.flexMain
            PageSize = .BottomRow - .TopRow - 1
            MaxDataRowIndex = .Rows.Count - .Rows.Fixed - 1
        End With
        Dim CurrentRowIndex As Integer = Me.SelectedDataRowIndex
        Dim NewRowIndex As Integer
        Select Case Direction
            Case MoveRowDirectionType.MoveUpByRow
                ' Clamped at 0, so moving the top row up leaves it where it is.
                NewRowIndex = Math.Max(CurrentRowIndex - 1, 0)
            Case MoveRowDirectionType.MoveDownByRow
                NewRowIndex = Math.Min(CurrentRowIndex + 1, MaxDataRowIndex)
            Case MoveRowDirectionType.MoveUpByPage
                NewRowIndex = Math.Max(CurrentRowIndex - PageSize, 0)
            Case MoveRowDirectionType.MoveDownByPage
                NewRowIndex = Math.Min(CurrentRowIndex + PageSize, MaxDataRowIndex)
            Case MoveRowDirectionType.MoveToTop
                NewRowIndex = 0
            Case MoveRowDirectionType.MoveToBottom
                NewRowIndex = MaxDataRowIndex
        End Select

        ' The index that MoveRow returns, rather than the requested one, is used for reselection.
        NewRowIndex = BriroZo.Utils.Data.MoveRow(_Pictures.DataTable, CurrentRowIndex, NewRowIndex, True)

        ' Each keyboard move is saved immediately, unlike a mouse drag, which saves once on
        ' release.
        SavePicturesCollection()
        With Me.flexMain
            .AutoSizeRows()
            .Select(NewRowIndex, 2, True)
        End With

        Me.UpdateToolbar()
        Exit Sub
    End Sub

    ''' <summary>
    ''' The designer has no live tools to update, so this exits at design time. Add and Expand need
    ''' only a collection; Edit, Delete and MoveCopy also need a current row; MoveUp needs a row
    ''' above the current one.
    ''' </summary>
    Private Sub UpdateToolbar()
        If Utils.IsDesignTime Then Exit Sub
        Dim hasData As Boolean = (_Pictures IsNot Nothing)
        m_abHelper.Tools("toolExpand").Enabled = hasData
        m_abHelper.Tools("toolAdd").Enabled = hasData
        m_abHelper.Tools("toolMoveCopy").Enabled = hasData AndAlso (SelectedDataRowIndex >= 0)
        m_abHelper.Tools("toolEdit").Enabled = hasData AndAlso (SelectedDataRowIndex >= 0)
        m_abHelper.Tools("toolDelete").Enabled = hasData AndAlso (SelectedDataRowIndex >= 0)
        m_abHelper.Tools("toolMoveUp").Enabled = hasData AndAlso (SelectedDataRowIndex > 0)
        m_abHelper.Tools("toolMoveDown").Enabled = hasData AndAlso (SelectedDataRowIndex >= 0) AndAlso (SelectedDataRowIndex < flexMain.Rows.Count - 1)
    End Sub

    ''' <summary>
    ''' Binding on Load shows a collection that was assigned before the control was loaded.
    ''' </summary>
    Private Sub PictureList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BindPictures()
    End Sub

    ''' <summary>
    ''' Handled is set first and cleared only in Case Else, so the grid consumes just the listed key
    ''' combinations and keeps its own behaviour for every other key. KeyData is matched exactly, so
    ''' for example Ctrl+Shift+Up matches none of the cases.
    ''' </summary>
    Private Sub flexMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flexMain.KeyDown
        e.Handled = True
        Select Case e.KeyData
            Case Keys.F2
                RenamePicture()
            Case Keys.Insert
                Me.AddPicture()
            Case Keys.Delete
                Me.DeletePicture()
            Case Keys.Return + Keys.Alt
                Me.AnnotateSelectedPicture()
            Case Keys.Up + Keys.Control
                Me.MovePicture(MoveRowDirectionType.MoveUpByRow)
            Case Keys.Down + Keys.Control
                Me.MovePicture(MoveRowDirectionType.MoveDownByRow)
            Case Keys.PageUp + Keys.Control
                Me.MovePicture(MoveRowDirectionType.MoveUpByPage)
            Case Keys.PageDown + Keys.Control
                Me.MovePicture(MoveRowDirectionType.MoveDownByPage)
            Case Keys.Home + Keys.Control
                Me.MovePicture(MoveRowDirectionType.MoveToTop)
            Case Keys.End + Keys.Control
                Me.MovePicture(MoveRowDirectionType.MoveToBottom)
            Case Else
                e.Handled = False
        End Select
    End Sub
    Private Sub flexMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexMain.DoubleClick
        Me.AnnotateSelectedPicture()
    End Sub


    ''' <summary>
    ''' Cancelling stops the grid's own left-button handling, so this handler does selection,
    ''' Boolean toggling and starting a drag itself.
    ''' </summary>
    Private Sub flexMain_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles flexMain.BeforeMouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        e.Cancel = True
        flexMain.Focus()
        ' If focus could not move to the grid, the press is ignored entirely.
        If Me.ActiveControl IsNot flexMain Then Exit Sub

        StartCell = New FlexCell(flexMain, flexMain.HitTest(e.X, e.Y))
        ' Presses on headers or outside the cells end here without starting a drag.
        If Not StartCell.OverDataArea Then Exit Sub

        With flexMain
            ' A click toggles only a Boolean cell of an editable grid; a picture cell is left as it is.
            If .AllowEditing AndAlso TypeOf .Item(StartCell.Row, StartCell.Column) Is Boolean Then
                .Item(StartCell.Row, StartCell.Column) = Not .Item(StartCell.Row, StartCell.Column)
                RaiseEvent ManualDataChanged(Me, New EventArgs)
            End If
        End With
        ' A drag starts on every left press in the data area; it only reorders rows once the
        ' pointer reaches another cell.
        Dragging = True
        LastCell = StartCell
        flexMain.Select(StartCell.Row, StartCell.Column, True)
    End Sub

    ''' <summary>
    ''' Each time the pointer enters a different data cell, the table row under the pointer is moved
    ''' to the index the dragged row last held. The pointer's cell is then selected and becomes the
    ''' new LastCell.
    ''' </summary>
    Private Sub flexMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flexMain.MouseMove
        If Dragging Then
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            With New FlexCell(flexMain, flexMain.HitTest(e.X, e.Y))
                If .OverDataArea Then
                    ' Moving within the same cell changes nothing.
                    If .Equals(LastCell) Then Exit Sub
                    ' Grid redrawing stays off while the row moves and the selection changes, and
                    ' is turned back on before RowOrderChanging is raised.
                    SuspendEvents = True
                    BriroZo.Utils.Data.MoveRow(flexMain.DataSource, .DataRowIndex, LastCell.DataRowIndex, True)
                    flexMain.Select(.Row, .Column, True)
                    LastDataRowIndex = .DataRowIndex
                    UpdateToolbar()
                    SuspendEvents = False
                    ' Raised once per step, reporting the row now selected under the pointer.
                    RaiseEvent RowOrderChanging(Me, New DataRowEventArgs(SelectedDataRow, SelectedDataRowIndex))
                    LastCell = New FlexCell(flexMain, .Row, .Column)
                    flexMain.AutoSizeRows()
                    flexMain.ShowCell(LastCell.Row, LastCell.Column)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag, saves the new order once, scrolls the selected row into view and raises
    ''' RowOrderChanged.
    ''' </summary>
    Private Sub flexMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flexMain.MouseUp
        If Dragging Then
            Dragging = False
            SavePicturesCollection()
            flexMain.AutoSizeRows()
            flexMain.ShowCell(SelectedDataRowIndex, 2)
            RaiseEvent RowOrderChanged(Me, New DataRowEventArgs(SelectedDataRow, SelectedDataRowIndex))
        End If
    End Sub

    Private Sub flexMain_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexMain.RowColChange
        If m_SupressRowChange Then Exit Sub
        ' With no current row (the last picture deleted) there is no picture to read or report,
        ' and only the toolbar follows.
        If Me.SelectedDataRowIndex < 0 Then
            UpdateToolbar()
            Exit Sub
        End If

        ' Reads the row's name from column 0 and uses it as the key to fetch the picture from the
        ' collection.
        Dim PictureName As String = flexMain(SelectedDataRowIndex, 0).ToString
        Dim DataRow As DataRow = _Pictures.DataTable.Rows(SelectedDataRowIndex)
        Dim Picture As Objects.AnnotatedPicture = _Pictures.Item(PictureName)
        UpdateToolbar()
        OnSelectedDataRowChanged(DataRow, Me.SelectedDataRowIndex, Picture)

    End Sub

    ''' <summary>
    ''' Paints column 2 only, using the picture's name as text and its thumbnail as image.
    ''' </summary>
    Private Sub flexMain_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles flexMain.OwnerDrawCell
        If e.Col <> 2 Then Exit Sub

        ' Set while a cell is being drawn, so a nested OwnerDrawCell raised during this one
        ' returns without drawing.
        Static IsDrawing As Boolean = False
        ' The bitmap the previous cell was drawn with. When the grid measures a row it reads the
        ' image after this handler returns, so each bitmap is disposed when the next cell comes.
        Static LastThumbnail As Bitmap = Nothing
        If IsDrawing Then Exit Sub
        IsDrawing = True
        ' The guard is cleared even when the thumbnail cannot be read, so later cells are drawn.
        Try
            Dim PictureName As String = flexMain(e.Row, 0).ToString
            Dim Photo As Objects.AnnotatedPicture = _Pictures.Item(PictureName)
            ' The thumbnail is copied into a new Bitmap and the loaded image disposed straight
            ' away, because Image.FromFile keeps the file locked until its image is disposed.
            Dim thumb As System.Drawing.Image = Image.FromFile(Photo.ThumbnailFileName)
            Dim bmp As New Bitmap(thumb)
            thumb.Dispose()
            thumb = Nothing

            e.Text = Photo.Name
            e.Image = bmp
            ' The cell is drawn here with all parts, and Handled stops the grid from drawing it
            ' again.
            e.DrawCell(DrawCellFlags.All)
            e.Handled = True
            If LastThumbnail IsNot Nothing Then LastThumbnail.Dispose()
            LastThumbnail = bmp
        Finally
            IsDrawing = False
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches toolbar clicks by tool name to the same actions as the keyboard shortcuts.
    ''' </summary>
    Private Sub m_abHelper_ToolClicked(ByVal sender As Object, ByVal e As Common.Controls.ActiveBarHelper.ABHelperClickEventArgs) Handles m_abHelper.ToolClicked
        Select Case e.Tool.Name
            Case "toolAdd"
                AddPicture()
            Case "toolEdit"
                Me.AnnotateSelectedPicture()
            Case "toolDelete"
                Me.DeletePicture()
            Case "toolMoveCopy"

            Case "toolMoveUp"
                Me.MovePicture(MoveRowDirectionType.MoveUpByRow)
            Case "toolMoveDown"
                Me.MovePicture(MoveRowDirectionType.MoveDownByRow)
            Case "toolExpand"
                Me.ExpandPicture()
        End Select
    End Sub


    ''' <summary>
    ''' When True, SavePicturesCollection marks the collection's parent as selected and saves it
    ''' before saving the collection.
    ''' </summary>
    <DefaultValue(False)> _
    Public Property AutoSelectOnSave() As Boolean
        Get
            Return Me._AutoSelectOnSave
        End Get
        Set(ByVal value As Boolean)
            Me._AutoSelectOnSave = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning the same instance does nothing, which avoids a needless rebind. Assigning Nothing
    ''' empties and hides the grid.
    ''' </summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Always), _
    BrowsableAttribute(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Items() As Objects.AnnotatedPicturesCollection
        Get
            Return _Pictures
        End Get
        Set(ByVal Value As Objects.AnnotatedPicturesCollection)
            If _Pictures Is Value Then Exit Property
            _Pictures = Value
            Me.BindPictures()
        End Set
    End Property
    ''' <summary>
    ''' The caption comes from the label, so designer-set text shows above the grid.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), Browsable(True)> _
    Public Overrides Property Text() As String
        Get
            Return lblText.Text
        End Get
        Set(ByVal value As String)
            lblText.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Converts between grid rows and data rows: with one fixed row, grid row 1 reads as 0, and
    ''' setting 0 selects grid row 1.
    ''' </summary>
    <EditorBrowsableAttribute(EditorBrowsableState.Always), _
    BrowsableAttribute(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedDataRowIndex() As Integer
        Get
            Return flexMain.Row - flexMain.Rows.Fixed
        End Get
        Set(ByVal value As Integer)
            flexMain.Row = flexMain.Rows.Fixed + value
            flexMain.AutoSizeRows()
        End Set
    End Property

    ''' <summary>
    ''' Controls only whether the tool is visible; whether it is enabled is still decided by
    ''' UpdateToolbar.
    ''' </summary>
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowExpand() As Boolean
        Get
            Return m_abHelper.Tools("toolExpand").Visible
        End Get
        Set(ByVal value As Boolean)
            With m_abHelper
                .Tools("toolExpand").Visible = value
                .Refresh()
            End With
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), EditorBrowsable(EditorBrowsableState.Always), Browsable(True)> _
    Public Property AllowMoveCopy() As Boolean
        Get
            Return m_abHelper.Tools("toolMoveCopy").Visible
        End Get
        Set(ByVal value As Boolean)
            With m_abHelper
                .Tools("toolMoveCopy").Visible = value
                .Refresh()
            End With
        End Set
    End Property

    ''' <summary>
    ''' While True, grid redrawing is off; MouseMove wraps each drag step in it.
    ''' </summary>
    <BrowsableAttribute(False), _
    EditorBrowsableAttribute(EditorBrowsableState.Always), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SuspendEvents() As Boolean
        Get
            Return m_SuspendEvents
        End Get
        Set(ByVal value As Boolean)
            m_SuspendEvents = value
            Me.flexMain.Redraw = Not m_SuspendEvents
        End Set
    End Property

    ''' <summary>
    ''' Any failure, such as a data source that is not a DataTable, a missing source or an index
    ''' outside the table, yields Nothing instead of an exception.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    EditorBrowsableAttribute(EditorBrowsableState.Always), _
    BrowsableAttribute(False)> _
    Public ReadOnly Property SelectedDataRow() As DataRow
        Get
            Try
                Return CType(flexMain.DataSource, DataTable).Rows(Me.SelectedDataRowIndex)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The parent is saved before the collection only when AutoSelectOnSave is set; the collection
    ''' itself is saved in every case.
    ''' </summary>
    Private Sub SavePicturesCollection()
        If _AutoSelectOnSave Then
            With _Pictures.Parent
                .Selected = True
                .Save(True)
            End With
        End If
        _Pictures.Save()
    End Sub

End Class
