' Shows a modal dialog that lists contacts in a grid, lets the user narrow the list by company,
' delete a contact or pick one, and returns the pick to the caller. On load the company combo is
' filled and set to its first entry, which raises the filter handler. That handler rebinds the
' grid either to the whole contact table or to a DataView whose LIKE filter matches the chosen
' name anywhere in the company column. The returned contact is looked up in the shared contact
' manager by the key column of the selected grid row.
Option Explicit On 

Imports C1.Win.C1FlexGrid
Imports DorraNex.Common.Objects

Namespace Forms

    Public Class ContactSelectorDialog

        Public Shared Function Display(ByVal Parent As Form) As Contact
            Using dlg As New ContactSelectorDialog
                ' Cancel yields Nothing; otherwise SelectedContact is read while still inside the
                ' Using block, before the dialog is disposed.
                If BriroZo.Forms.Display(dlg, Parent) = DialogResult.Cancel Then Return Nothing
                Return dlg.SelectedContact
            End Using
        End Function

        Private Sub New()
            InitializeComponent()
        End Sub

        Private Sub cboFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
            ' The placeholder entry maps to an empty filter value.
            If cboFilter.SelectedItem.ToString <> "< None >" Then
                ApplyFilter(cboFilter.SelectedItem.ToString)
            Else
                ApplyFilter(String.Empty)
            End If
        End Sub

        Private Sub BindFilter()
            ' The placeholder goes first so that index 0, chosen on load, shows every contact;
            ' names already present are skipped, so a company shared by several records appears
            ' once.
            cboFilter.Items.Add("< None >")
            Dim cmp As Company
            For Each cmp In MainContactManager.Companies
                If Not cboFilter.Items.Contains(cmp.Name) Then cboFilter.Items.Add(cmp.Name)
            Next
        End Sub

        ''' <summary>
        ''' Straight quotes are doubled, so the value stays inside the filter's quoted literal;
        ''' curly apostrophes and backticks are kept as stored.
        ''' </summary>
        Private Function CleanSQL(ByVal Source As String) As String
            Return Replace(Source, "'", "''")
        End Function

        Private Sub ApplyFilter(ByVal FiltVal As String)
            ' The branch is chosen from the combo's current item, not from FiltVal.
            If cboFilter.SelectedItem.ToString = "< None >" Then
                flexMain.DataSource = MainContactManager.Contacts.DataTable
            Else
                ' Wildcard and bracket characters are wrapped in brackets so they match literally;
                ' O'Brien [UK] becomes O''Brien [[]UK[]].
                Dim sbEscaped As New System.Text.StringBuilder
                For Each ch As Char In CleanSQL(FiltVal)
                    If ch = "["c OrElse ch = "]"c OrElse ch = "*"c OrElse ch = "%"c Then sbEscaped.Append("[").Append(ch).Append("]") Else sbEscaped.Append(ch)
                Next
                ' The surrounding % wildcards make this a substring test, so a filter of Acme
                ' matches a company of Acme Ltd.
                Dim filt As String = String.Format("company LIKE '%{0}%'", sbEscaped.ToString())
                flexMain.DataSource = New DataView(MainContactManager.Contacts.DataTable, filt, String.Empty, DataViewRowState.CurrentRows)
            End If
            flexMain.AutoSizeRows()
        End Sub

        Private Sub frmContactSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            BindFilter()
            ' Setting the index raises SelectedIndexChanged, which performs the first binding of
            ' the grid.
            cboFilter.SelectedIndex = 0
        End Sub

        Private Sub flexMain_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexMain.SelChange
            ' Delete and Submit are enabled only while the grid has more than one row.
            btnDelete.Enabled = flexMain.Rows.Count > 1
            btnSubmit.Enabled = flexMain.Rows.Count > 1
        End Sub

        Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
            Me.DialogResult = DialogResult.Cancel
        End Sub

        Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
            Me.DialogResult = DialogResult.OK
        End Sub

        Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
            Dim Msg As String = "This action can not be undone. Continue anyway?"
            Dim Caption As String = "Confirm Delete"
            If MessageBox.Show(Msg, Caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The currently selected contact is removed and the change is saved at once.
                MainContactManager.Contacts.Delete(SelectedContact)
                MainContactManager.Contacts.Save()
            End If
        End Sub

        Public ReadOnly Property SelectedContact() As Contact
            Get
                ' With no selection this returns Nothing; otherwise the row's bound DataRowView
                ' supplies its key, as text, for the manager lookup.
                If flexMain.RowSel < 0 Then Return Nothing
                Dim rvSelected As DataRowView = flexMain.Rows(flexMain.RowSel).DataSource
                Return MainContactManager.Contacts.Item(rvSelected("key").ToString)
            End Get
        End Property

    End Class

End Namespace
