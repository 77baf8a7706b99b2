''' <summary>
''' A Windows Forms user control that lists probable cost rows from a typed dataset in a C1FlexGrid
''' and reports changes through two events. Moving to a grid row or cell, or clicking the row that
''' is already current, raises SelectionChanged with the row under the cursor. Each grid data
''' refresh recomputes the total of all live rows and raises GrandTotalChanged only when the total
''' differs from the previous one. Loading and saving are passed to the dataset, and the DataFile
''' property sets the file it uses.
''' </summary>
<System.ComponentModel.DefaultEvent("SelectionChanged")> _
Public Class ProbableCostsList
    Inherits System.Windows.Forms.UserControl

#Region "Custom Events"
    Public Class ProbableCostEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Can be Nothing, because SelectedProbableCost returns Nothing when the current grid row
        ''' has no data row behind it.
        ''' </summary>
        Public ReadOnly ProbableCost As DataSets.ProbableCostsDataSet.ProbableCostsRow
        Public Sub New(ByVal ProbableCost As DataSets.ProbableCostsDataSet.ProbableCostsRow)
            MyBase.New()
            Me.ProbableCost = ProbableCost
        End Sub
    End Class
    Public Class GrandTotalEventArgs
        Inherits System.EventArgs
        Public ReadOnly GrandTotal As Single
        Public Sub New(ByVal GrandTotal As Single)
            MyBase.New()
            Me.GrandTotal = GrandTotal
        End Sub
    End Class
    ''' <summary>
    ''' Declared Shadows so it hides any inherited member with the same name; the class's
    ''' DefaultEvent attribute names this event.
    ''' </summary>
    Public Shadows Event SelectionChanged(ByVal sender As Object, ByVal e As ProbableCostEventArgs)
    Public Event GrandTotalChanged(ByVal sender As Object, ByVal e As GrandTotalEventArgs)
    Protected Sub OnSelectionChanged(ByVal e As ProbableCostEventArgs)
        RaiseEvent SelectionChanged(Me, e)
    End Sub
    Protected Sub OnGrandTotalChanged(ByVal e As GrandTotalEventArgs)
        RaiseEvent GrandTotalChanged(Me, e)
    End Sub
#End Region
#Region "Constructors"
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.CreateControl()

        ' Sorts the table's default view by Type, then Description; the brackets let the
        ' expression refer to the column names as written.
        ProbableCosts.DefaultView.Sort = "[Type], [Description]"

        'Copy grid column captions from probable costs table columns
        With fgProbableCosts
            Dim c As C1.Win.C1FlexGrid.Column
            For Each c In .Cols
                ' DataIndex picks the table column whose Caption each grid column takes, so every
                ' grid column is expected to be bound.
                c.Caption = ProbableCosts.Columns(c.DataIndex).Caption
            Next
            ' The Description column stretches to take up whatever width the other columns leave.
            .SpringColName = "Description"
        End With

        'Populate data table with sample values if running in design mode
        If BriroZo.Utils.IsDesignTime Then
            With ProbableCosts
                .AddProbableCostsRow("Immediate Cost", "This is cost A", 30, 2.5, 0)
                .AddProbableCostsRow("Immediate Cost", "This is cost B", 15, 4, 0)
                .AddProbableCostsRow("Immediate Cost", "This is cost C", 10, 16.25, 0)
                .AddProbableCostsRow("Immediate Cost", "This is cost D", 30, 13.5, 0)
            End With
        End If
    End Sub
#End Region
#Region "Public Properties"
    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ProbableCosts() As DataSets.ProbableCostsDataSet.ProbableCostsDataTable
        Get
            Return dsProbableCosts.ProbableCosts
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property SelectedProbableCost() As DataSets.ProbableCostsDataSet.ProbableCostsRow
        Get
            Try
                With fgProbableCosts
                    ' The current grid row's DataSource is a DataRowView wrapping the typed row;
                    ' if no row is selected or the row is unbound, the index or cast throws and
                    ' the Catch returns Nothing.
                    Return CType(CType(.Rows(.Row).DataSource, DataRowView).Row, DataSets.ProbableCostsDataSet.ProbableCostsRow)
                End With
            Catch
                Return Nothing
            End Try
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DataFile() As System.IO.FileInfo
        Get
            Return dsProbableCosts.DataFile
        End Get
        Set(ByVal Value As System.IO.FileInfo)
            ' Sets the file that the dataset's Reload and Save use.
            dsProbableCosts.DataFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Cached here and changed only by CheckGrandTotal.
    ''' </summary>
    Private _GrandTotal As Single = 0
    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GrandTotal() As Single
        Get
            Return _GrandTotal
        End Get
    End Property
#End Region
#Region "Event Handlers"
    Private Sub fgProbableCosts_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgProbableCosts.AfterRowColChange
        ' This handler runs on column moves too, so moving between cells in the same row raises
        ' SelectionChanged again.
        OnSelectionChanged(New ProbableCostEventArgs(SelectedProbableCost))
    End Sub

    Private Sub fgProbableCosts_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgProbableCosts.MouseDown
        With fgProbableCosts
            ' With no arguments, HitTest uses the current mouse position.
            Dim hti As C1.Win.C1FlexGrid.HitTestInfo = .HitTest()
            ' Clicking the row that is already current does not trigger AfterRowColChange, so the
            ' event is raised here. A click on another row is left to that handler.
            If hti.Row = .Row Then
                OnSelectionChanged(New ProbableCostEventArgs(SelectedProbableCost))
            End If
        End With
    End Sub

    Private Sub fgProbableCosts_AfterDataRefresh(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles fgProbableCosts.AfterDataRefresh
        ' Any refresh, such as an edit, add, delete or reload, recomputes the total.
        CheckGrandTotal()
    End Sub
#End Region
#Region "Public Methods"
    Public Sub Reload()
        ' Changes to the rows then come back to the grid as a data refresh, which recomputes the
        ' total.
        dsProbableCosts.Reload()
    End Sub
    Public Sub Save()
        dsProbableCosts.Save()
    End Sub
#End Region
#Region "Non-Public Methods"
    ''' <summary>
    ''' The total is recomputed from every table row still in use after each data refresh (a deleted
    ''' row, or a new one deleted and detached, is skipped). GrandTotal is only
    ''' current as of the last refresh.
    ''' </summary>
    Private Sub CheckGrandTotal()
        ' A Static local, kept for each instance between calls. Because it starts at 0, an empty
        ' table raises no event on its first check.
        Static LastGrandTotal As Single = 0
        _GrandTotal = 0
        Dim p As DataSets.ProbableCostsDataSet.ProbableCostsRow
        For Each p In ProbableCosts.Rows
            ' A deleted row cannot supply its current values, so it is skipped. For example, live
            ' rows with totals of 5 and 7 plus one deleted row give a total of 12.
            If p.RowState <> DataRowState.Deleted AndAlso p.RowState <> DataRowState.Detached Then
                _GrandTotal += p.TotalCost
            End If
        Next
        ' The Singles are compared exactly, so any change in the sum raises the event.
        If _GrandTotal <> LastGrandTotal Then
            LastGrandTotal = _GrandTotal
            OnGrandTotalChanged(New GrandTotalEventArgs(_GrandTotal))
        End If
    End Sub
#End Region

End Class
