' Wraps a DataGridView in a user control whose check-box column marks rows, with a header label
' and a toolbar of check all, uncheck all and toggle buttons. Toolbar clicks go through CheckItems
' into RowCheckedState, which writes each row's "colSelected" cell; a double-click flips one cell
' directly. CheckedRows and UncheckedRows read that column back and return the Row of each row's
' bound item, so they expect items that expose a Row property. The toolbar buttons are re-enabled
' or disabled whenever rows are added, removed or rebound, and when DataSource is assigned.
Option Compare Text

Imports System.Windows.Forms
Imports BriroZo
Imports BriroZo.Controls
Imports BriroZo.Enums

Namespace Controls
Public Class CheckedGrid

  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Utils.UI.Toolbars.MakeControlToolbar(Me.tsMain)
    ' Columns are not generated from the data source, so only the designer's columns appear and
    ' DisplayDataProperty decides what colDisplay shows.
    Me.dgvMain.AutoGenerateColumns = False

  End Sub

  <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
      System.ComponentModel.Browsable(True), _
      System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
  Public Overrides Property Text() As String
    Get
      Return Me.tslText.Text
    End Get
    Set(ByVal Value As String)
      Me.tslText.Text = Value
    End Set
  End Property

  <System.ComponentModel.DefaultValue(True)> _
  Public Property ShowHeader() As Boolean
    Get
      Return Me.MainHeaderStrip.Visible
    End Get
    Set(ByVal value As Boolean)
      Me.MainHeaderStrip.Visible = value
    End Set
  End Property
 
  <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      System.ComponentModel.EditorBrowsable(CType(-1, System.ComponentModel.EditorBrowsableState)), _
      System.ComponentModel.Browsable(False)> _
  Public Property DataSource() As Object
    Get
      Return Me.dgvMain.DataSource
    End Get
    Set(ByVal value As Object)
      Me.dgvMain.DataSource = value

      ' The handler is called by hand so the buttons are updated even when the assignment raises
      ' no row events, such as when the source is set to Nothing.
      dgvMain_RowsChanged(Me, EventArgs.Empty)
    End Set
  End Property

  Private Sub dgvMain_RowsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMain.RowsAdded, dgvMain.RowsRemoved, dgvMain.DataBindingComplete
    ' The buttons are enabled only with a bound source that has at least one row. For example, a
    ' bound but empty table leaves all three disabled.
    Dim BindingsControlsEnabled As Boolean = _
        dgvMain.DataSource IsNot Nothing AndAlso _
        dgvMain.Rows.Count > 0

    Me.toolCheckAll.Enabled = BindingsControlsEnabled
    Me.toolUncheckAll.Enabled = BindingsControlsEnabled
    Me.toolToggleChecked.Enabled = BindingsControlsEnabled
  End Sub

  Public Property DisplayDataProperty() As String
    Get
      Return Me.colDisplay.DataPropertyName
    End Get
    Set(ByVal Value As String)
      Me.colDisplay.DataPropertyName = Value
    End Set
  End Property

  Public ReadOnly Property Rows() As DataGridViewRowCollection
    Get
      Return dgvMain.Rows
    End Get
  End Property

  Public ReadOnly Property CheckedRows As Generic.List(Of DataRow)
    Get
      Dim dr As DataGridViewRow
      Dim Result As New Generic.List(Of DataRow)

      For Each dr In dgvMain.Rows
        ' The cell value is an Object, so this comparison is late bound and depends on what the
        ' bound column holds.
        If dr.Cells(colSelected.Name).Value = True Then
          ' DataBoundItem is late bound here, so a bound item without a Row member fails at run
          ' time.
          Result.Add(dr.DataBoundItem.Row)
        End If
      Next

      Return Result
    End Get
  End Property

  Public ReadOnly Property UncheckedRows As Generic.List(Of DataRow)
    Get
      Dim dr As DataGridViewRow
      Dim Result As New Generic.List(Of DataRow)

      For Each dr In dgvMain.Rows
        If dr.Cells(colSelected.Name).Value = False Then
          Result.Add(dr.DataBoundItem.Row)
        End If
      Next

      Return Result
    End Get
  End Property

  Private Sub ToolStripItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsMain.ItemClicked
    Select Case True
      Case e.ClickedItem Is toolCheckAll
        CheckItems(CheckModeEnum.Checked)
      Case e.ClickedItem Is toolUncheckAll
        CheckItems(CheckModeEnum.Unchecked)
      Case e.ClickedItem Is toolToggleChecked
        CheckItems(CheckModeEnum.Toggle)
    End Select
  End Sub

  Private Sub dgvMain_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellDoubleClick
    ' A negative row index means the header row was double-clicked, which has no check cell to
    ' flip.
    If e.RowIndex < 0 Then Exit Sub

    With Me.dgvMain.Rows(e.RowIndex).Cells("colSelected")
      .Value = Not .Value
    End With
  End Sub

  Public Sub CheckItems(ByVal Mode As CheckModeEnum)
    Dim RowView As DataGridViewRow

    For Each RowView In Me.dgvMain.Rows
      If Mode = CheckModeEnum.Toggle Then
        ' Toggle reads each row's state and writes back its negation through the row overload.
        Me.RowCheckedState(RowView) = Not Me.RowCheckedState(RowView)
      Else
        ' Mode is converted to Boolean here, so the enum's numeric value decides the state: zero
        ' writes False and any other value writes True.
        Me.RowCheckedState(RowView) = Mode
      End If
    Next
  End Sub

  ''' <summary>
  ''' This is an overload of the default property taking a row index, so `grid(3)` reads or sets the
  ''' check state of the fourth row.
  ''' </summary>
  Default Public Property RowCheckedState(ByVal RowIndex As Integer) As Boolean
    Get
      Return Me.RowCheckedState(Me.dgvMain.Rows(RowIndex))
    End Get
    Set(ByVal Value As Boolean)
      Me.RowCheckedState(Me.dgvMain.Rows(RowIndex)) = Value
    End Set
  End Property

  Default Public Property RowCheckedState(ByVal Row As DataGridViewRow) As Boolean
    Get
      Return Row.Cells("colSelected").Value
    End Get
    Set(ByVal Value As Boolean)
      ' Clearing the current cell ends any edit in progress before the value is written.
      Row.DataGridView.CurrentCell = Nothing
      Row.Cells("colSelected").Value = Value
    End Set
  End Property

  Public Sub SetCheckedState(ByVal Row As DataGridViewRow, ByVal State As Boolean)
  End Sub

End Class
End Namespace
