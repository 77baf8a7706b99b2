' Shows DataTables in a modal window, with a list of table names and one bound grid per table. The
' Display overloads create the form, centre it, show it modally and dispose it after it closes.
' Each constructor wraps each table in a TableListItem and adds that item's fill-docked grid to
' the form. Selecting a list entry shows its grid and hides the others.
Imports System.Drawing, System.IO, System.Text, System.Text.RegularExpressions, System.Drawing.Drawing2D
Imports System.Data
Imports System.Windows.Forms.Form
Imports Microsoft.VisualBasic

Partial Public Class DataSetExplorer
    Public Shared Sub Display(ByVal T As DataTable)
        Using Instance As New DataSetExplorer(T)
        With Instance
            .StartPosition = FormStartPosition.CenterScreen
            .ShowDialog()
        End With
        End Using
    End Sub
    Public Shared Sub Display(ByVal DataSet As DataSet)
        Using Instance As New DataSetExplorer(DataSet)
        With Instance
            .StartPosition = FormStartPosition.CenterScreen
            .ShowDialog()
        End With
        End Using
    End Sub

    ''' <summary>
    ''' Pairs a table with its own bound grid; ToString gives the table name the list box shows.
    ''' </summary>
    Public Class TableListItem
        Public ReadOnly Table As DataTable
        Public ReadOnly DataGridView As New DataGridView
        Sub New(ByVal Table As DataTable)
            MyClass.Table = Table
            With DataGridView
                .DataSource = Table
                .Dock = DockStyle.Fill
            End With
        End Sub
        Public Overrides Function ToString() As String
            Return Table.TableName
        End Function
    End Class

    Public ReadOnly DataSet As DataSet

    Private Sub New(ByVal DataSet As DataSet)
        InitializeComponent()
        MyClass.DataSet = DataSet
        For Each T As DataTable In DataSet.Tables
            Dim I As New TableListItem(T)
            lbTables.Items.Add(I)
            Controls.Add(I.DataGridView)
            I.DataGridView.BringToFront()
        Next
        ' Setting index 0 raises SelectedIndexChanged, so the first table's grid is visible on
        ' open; with no tables nothing is selected.
        If lbTables.Items.Count > 0 Then lbTables.SelectedIndex = 0
    End Sub
    Private Sub New(ByVal T As DataTable)
        InitializeComponent()
        ' If the table belongs to no DataSet, this field is Nothing.
        MyClass.DataSet = T.DataSet
        Dim I As New TableListItem(T)
        lbTables.Items.Add(I)
        Controls.Add(I.DataGridView)
        I.DataGridView.BringToFront()
        If lbTables.Items.Count > 0 Then lbTables.SelectedIndex = 0
    End Sub

    Private Sub lbTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTables.SelectedIndexChanged
        Dim DGV = DirectCast(lbTables.SelectedItem, TableListItem).DataGridView
        DGV.Visible = True
        For Each C As Control In Controls
            ' The exact type check hides only plain DataGridView controls placed directly on the
            ' form, not subclasses or grids nested in containers.
            If C.GetType Is GetType(DataGridView) AndAlso C IsNot DGV Then C.Visible = False
        Next
    End Sub
End Class
