' Wires the inspection history panel's grid, toolbar, menu and banner events to the filtering,
' editing, printing and backup routines, and keeps the filter controls and detail fields in step
' with the data. The shared _historyColl holds the table adapter and the DataTable the grid is
' bound to. ApplyFilter clears and refills that table from the filter controls, and the grid, the
' detail fields and the printout all read from it. The constructor runs InitUI, then
' InitDataGridView, then ClearFilter and ApplyFilter, so the combo lists and date range are ready
' before the first query.
Imports DorraNex.Common.MDIPanels
Imports DorraNex.Common.History.DAL
Imports DorraNex.Common.History.Printing

Namespace MDIPanels
Partial Public Class InspectionHistoryBase
    Inherits DorraNex.Common.MDIPanels.MDIPanel

#Region " Private Members "

    ''' <summary>
    ''' Created with True and filled by Load(True) when the grid is set up. Its DataTable is the
    ''' grid's data source and is cleared and refilled on each applied filter, and the printout
    ''' reads the same table.
    ''' </summary>
    Protected _historyColl As New InspectionHistoryCollection(True)

#End Region

#Region " Ctor "

    ''' <summary>
    ''' The panel is created through a derived class. The grid opens already filtered with no name,
    ''' address, client, contact or inspector criteria and the widest date range the pickers allow.
    ''' </summary>
    Protected Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainLinkBanner.Text = String.Format("Inspection History")
        MainLinkBanner.PrintButtonVisible = True

        ' Setup other UI elements not part of DataBinding
        InitUI()

        ' Setup the DataGridView
        InitDataGridView()

        ' setup and apply the filter
        ClearFilter()
        ApplyFilter()

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub DataGridViewBase_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvInspectionHistory.CellFormatting

        ' The column index is compared with each named column's current index, so the grid's
        ' column order can change without touching this code.
        Select Case e.ColumnIndex
            Case dgvInspectionHistory.Columns("FeesPaid").Index
                ' FeesPaid shows True or False from whether the bound row's DatePaid is null, not
                ' from a stored value. The row is reached through the DataRowView the grid binds
                ' to.
                e.Value = IsFeePaid(DirectCast(DirectCast(dgvInspectionHistory.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView).Row, InspectionHistoryAccess.InspectionHistoryRow))
            Case dgvInspectionHistory.Columns("Status").Index
                ' Status can be DBNull, so it is checked before the string comparison. Only the
                ' exact text "Current" gets red bold, and a new Font is built from the grid
                ' default for each such cell.
                If Not e.Value.Equals(DBNull.Value) Then
                    If e.Value = "Current" Then
                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.Font = New Font(dgvInspectionHistory.DefaultCellStyle.Font, FontStyle.Bold)
                    End If
                End If
        End Select

    End Sub

    ' Mono draws a check box cell from its Value, not from CellFormatting's, and asks here for an
    ' unbound cell's Value.
    Private Sub DataGridViewBase_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvInspectionHistory.CellValueNeeded
        ' Uses the same IsFeePaid test as CellFormatting, so the drawn check box and the formatted
        ' value agree.
        If e.ColumnIndex = dgvInspectionHistory.Columns("FeesPaid").Index Then e.Value = IsFeePaid(DirectCast(DirectCast(dgvInspectionHistory.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView).Row, InspectionHistoryAccess.InspectionHistoryRow))
    End Sub

    Private Sub DataGridViewBase_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvInspectionHistory.SelectionChanged

        Dim inspFees, inspTax, inspTotal As Decimal

        ' There is no current row when the grid is empty, nor a bound item while the last row is
        ' removed, and then the detail fields keep whatever they showed before.
        If dgvInspectionHistory.CurrentRow IsNot Nothing AndAlso dgvInspectionHistory.CurrentRow.DataBoundItem IsNot Nothing Then
            tbInspectionName.Text = dgvInspectionHistory.CurrentRow.Cells("InspectionName").Value.ToString()
            tbInspectionStreet.Text = dgvInspectionHistory.CurrentRow.Cells("AddressStreet").Value.ToString()
            tbInspectionCity.Text = dgvInspectionHistory.CurrentRow.Cells("AddressCity").Value.ToString()
            tbInspectionState.Text = dgvInspectionHistory.CurrentRow.Cells("AddressState").Value.ToString()
            tbInspectionZip.Text = dgvInspectionHistory.CurrentRow.Cells("AddressZip").Value.ToString()
            ' Fees add the untaxed and pre-tax parts, but tax applies only to the pre-tax part.
            ' For example, UntaxedAmount 50, PreTaxAmount 100 and TaxRate 0.08 give fees 150, tax
            ' 8 and a total of 158.
            inspFees = CDec(dgvInspectionHistory.CurrentRow.Cells("UntaxedAmount").Value + dgvInspectionHistory.CurrentRow.Cells("PreTaxAmount").Value)
            tbInspectionFees.Text = FormatCurrency(inspFees)
            inspTax = CDec(dgvInspectionHistory.CurrentRow.Cells("TaxRate").Value * dgvInspectionHistory.CurrentRow.Cells("PreTaxAmount").Value)
            tbInspectionTax.Text = FormatCurrency(inspTax)
            inspTotal = inspFees + inspTax
            tbInspectionTotalFeesAndTax.Text = FormatCurrency(inspTotal)
            ' Follows the same rule as IsFeePaid: checked whenever DatePaid holds a value.
            cbInspectionFeesPaid.Checked = Not dgvInspectionHistory.CurrentRow.Cells("DatePaid").Value.Equals(DBNull.Value)
            tbInspectionDistance.Text = dgvInspectionHistory.CurrentRow.Cells("Distance").Value.ToString()
            tbInspectionClient.Text = dgvInspectionHistory.CurrentRow.Cells("ClientName").Value.ToString()
            lbInspectionContacts.Items.Clear()
            ' Contacts and Inspectors hold one name per CRLF-separated line, and each line becomes
            ' one item. The lists are cleared first so the previous row's names don't remain. An
            ' empty cell still adds one empty item, because Split of an empty string returns a
            ' single empty element.
            lbInspectionContacts.Items.AddRange(Split(dgvInspectionHistory.CurrentRow.Cells("Contacts").Value.ToString(), vbCrLf))
            lbInspectionInspectors.Items.Clear()
            lbInspectionInspectors.Items.AddRange(Split(dgvInspectionHistory.CurrentRow.Cells("Inspectors").Value.ToString(), vbCrLf))
        End If

    End Sub

    Private Sub toolStripBtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnFindBy.Click
        ApplyFilter()
    End Sub

    Private Sub toolStripBtnNewHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnNewHistory.Click
        CreateHistory()
    End Sub

    ''' <summary>
    ''' Editing needs a current row; with none the user is told and nothing else runs.
    ''' </summary>
    Private Sub toolStripBtnEditHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnEditHistory.Click

        'if selection then edit
        If dgvInspectionHistory.CurrentRow Is Nothing Then
            MessageBox.Show("Please select a row to edit.", "EDIT", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Exit Sub
        End If

        ' Afterwards InitUI reloads the combo lists, keeping selections that are still present,
        ' and resets the date pickers. The grid's rows are not requeried here.
        EditHistory()

        ' setup other UI elements not part of DataBinding
        InitUI()

    End Sub

    Private Sub tsbtnDeleteHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDeleteHistory.Click

        ' As after an edit, InitUI follows so the combo lists and date range reflect the changed
        ' data.
        DeleteHistory()

        ' setup other UI elements not part of DataBinding
        InitUI()

    End Sub

    Private Sub toolStripBtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnClear.Click
        ' Only resets the filter controls; the grid keeps its rows until the filter is applied
        ' again.
        ClearFilter()
    End Sub

    Private Sub ToolStripBtnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnShowAll.Click
        ShowAll()
    End Sub

    Private Sub ClosePanelLinkHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click, MainLinkBanner.CloseButtonClicked
        ClosePanel()
    End Sub

    Private Sub PrintHistoryHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainLinkBanner.PrintButtonClicked
        PrintHistory()
    End Sub

    ''' <summary>
    ''' Select Case True runs the first branch whose test holds, so the sender's identity picks
    ''' backup or restore; any other sender does nothing.
    ''' </summary>
    Private Sub MenuHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackupInspectionHistory.Click, mnuRestoreInspectionHistory.Click

        Select Case True
            Case sender Is mnuBackupInspectionHistory
                BackupInspectionHistory()
            Case sender Is mnuRestoreInspectionHistory
                RestoreInspectionHistory()
        End Select

    End Sub

#End Region

#Region " Support Funcs "

    ''' <summary>
    ''' A Nothing row counts as unpaid. Otherwise the fee is paid exactly when DatePaid is not null.
    ''' </summary>
    Private Function IsFeePaid(ByVal Row As InspectionHistoryAccess.InspectionHistoryRow) As Boolean

        If Row Is Nothing Then Return False
        Return Not Row.IsDatePaidNull()

    End Function

    ' setup other UI elements not part of DataBinding
    Protected Sub InitUI()

        ' Both steps query the table adapter directly, not the filtered DataTable, so the choices
        ' and the date range cover all stored history.
        LoadComboItems()
        InitDateFilter()

    End Sub

    Private Sub LoadComboItems()

        ' preserve current selections...
        ' setup drop downs for filter
        Dim nameTable, cityTable, stateTable, zipTable As New InspectionHistoryAccess.InspectionHistoryDataTable
        Dim selItem As Object

        ' Name is read as a plain column. The address parts come from the XML column lookup with
        ' an SQL type for each, and their values are read from Column1.
        nameTable = _historyColl.TableAdapter.GetDataByColumnName("Name")
        ' Each combo's selection is saved before its items are cleared and restored afterwards if
        ' the same value is still listed.
        selItem = cbFindByInspectionName.SelectedItem
        cbFindByInspectionName.Items.Clear()
        cbFindByInspectionName.Items.AddRange(GetItemList(nameTable, "Name"))
        ResetSelectedItem(cbFindByInspectionName, selItem)

        cityTable = _historyColl.TableAdapter.GetDataByXMLColumn("AddressCity", "nvarchar(64)")
        selItem = cbFindByInspectionCity.SelectedItem
        cbFindByInspectionCity.Items.Clear()
        cbFindByInspectionCity.Items.AddRange(GetItemList(cityTable, "Column1"))
        ResetSelectedItem(cbFindByInspectionCity, selItem)

        stateTable = _historyColl.TableAdapter.GetDataByXMLColumn("AddressState", "nvarchar(32)")
        selItem = cbFindByInspectionState.SelectedItem
        cbFindByInspectionState.Items.Clear()
        cbFindByInspectionState.Items.AddRange(GetItemList(stateTable, "Column1"))
        ResetSelectedItem(cbFindByInspectionState, selItem)

        zipTable = _historyColl.TableAdapter.GetDataByXMLColumn("AddressZip", "nvarchar(16)")
        selItem = cbFindByInspectionZip.SelectedItem
        cbFindByInspectionZip.Items.Clear()
        cbFindByInspectionZip.Items.AddRange(GetItemList(zipTable, "Column1"))
        ResetSelectedItem(cbFindByInspectionZip, selItem)

    End Sub

    Public Function GetItemList(ByRef dt As System.Data.DataTable, ByVal colName As String) As Object()

        Dim itms As ArrayList = New ArrayList()
        Dim dr As DataRow
        ' The leading empty entry lets the user pick no value, which ApplyFilter turns into
        ' Nothing. A table of n rows gives n + 1 items, so an empty table still yields one.
        itms.Add(String.Empty)

        For Each dr In dt.Rows
            itms.Add(dr(colName))
        Next

        Return itms.ToArray()

    End Function

    Private Sub ResetSelectedItem(ByRef cb As System.Windows.Forms.ComboBox, ByVal selItem As Object)

        ' Contains compares with Equals, so a saved selection survives only if an equal value was
        ' reloaded; otherwise the combo is left with no selection.
        If selItem IsNot Nothing AndAlso cb.Items.Contains(selItem) Then
            cb.SelectedItem = selItem
        Else
            cb.SelectedItem = Nothing
        End If

    End Sub

    Private Sub PrintHistory()

        ' The report gets the dates kept by the last ApplyFilter that passed its range check,
        ' together with the rows now in the bound table.
        Common.Printing.Forms.ReportViewer.Display(HistoryDocument.Instance(_startDate, _endDate, _historyColl.DataTable), Nothing)

    End Sub

    Private Sub InitDataGridView()

        If Not DesignMode Then

            ' Typed Strongly
            _historyColl.Load(True)

            With dgvInspectionHistory
                ' With AutoGenerateColumns off, only the columns defined on the grid are shown.
                ' The lookups by column name in the handlers above depend on those columns
                ' existing.
                .DataSource = _historyColl.DataTable
                .AutoGenerateColumns = False
            End With
        End If

    End Sub

    Private Sub ClearFilter()
        ' Clearing Text removes typed text as well as the selection, and ApplyFilter reads the
        ' combos through Text.
        cbFindByInspectionName.Text = Nothing
        cbFindByInspectionCity.Text = Nothing
        cbFindByInspectionState.Text = Nothing
        cbFindByInspectionZip.Text = Nothing

        ' Dates return to the full range and the text criteria are emptied, so the next
        ' ApplyFilter uses no criteria at all.
        InitDateFilter()

        tbClientName.Text = Nothing
        tbContact.Text = Nothing
        tbInspector.Text = Nothing
    End Sub

    Private Sub InitDateFilter()

        Dim dtMin As Date

        ' setup date range filter
        dtMin = _historyColl.TableAdapter.GetFirstDateOfInspection()
        ' DateTimePicker rejects a Value below MinDate, so the earliest inspection date is used
        ' only when it is later; otherwise the start stays as it was.
        If dtMin > dtpStartDate.MinDate Then dtpStartDate.Value = dtMin
        ' The end moves to the latest date the picker allows, and the start is clamped to it so
        ' the pair never begins inverted.
        dtpEndDate.Value = dtpEndDate.MaxDate
        If dtpStartDate.Value > dtpEndDate.Value Then dtpStartDate.Value = dtpEndDate.Value

    End Sub

    Private Sub ApplyFilter()
        ' use of ConvertDBNull creates more problems, as does zero length string.  We'll read NULL if selected item = String.Empty
        _FindByName = cbFindByInspectionName.Text.Trim()
        _FindByCity = cbFindByInspectionCity.Text.Trim()
        _FindByState = cbFindByInspectionState.Text.Trim()
        _FindByZip = cbFindByInspectionZip.Text.Trim()
        _FindByClientName = tbClientName.Text.Trim()
        _FindByContact = tbContact.Text.Trim()
        _FindByInspector = tbInspector.Text.Trim()

        ' Because of the Trim above, a field holding only spaces also counts as blank and becomes
        ' Nothing.
        If _FindByName.Length = 0 Then _FindByName = Nothing
        If _FindByCity.Length = 0 Then _FindByCity = Nothing
        If _FindByState.Length = 0 Then _FindByState = Nothing
        If _FindByZip.Length = 0 Then _FindByZip = Nothing
        If _FindByClientName.Length = 0 Then _FindByClientName = Nothing
        If _FindByContact.Length = 0 Then _FindByContact = Nothing
        If _FindByInspector.Length = 0 Then _FindByInspector = Nothing

        ' Date drops the time of day, so the range check and the query work on whole days.
        ' An inverted range stops here, before the dates are kept and the collection is cleared,
        ' so the grid and the printout keep the previous filter's dates and rows.
        If dtpStartDate.Value.Date > dtpEndDate.Value.Date Then
            MsgBox("Start Date cannot exceed End Date.  Please correct your 'Find By' selection.", MsgBoxStyle.Exclamation, "Invalid Find By Date Values")
            Return
        End If
        _startDate = dtpStartDate.Value.Date
        _endDate = dtpEndDate.Value.Date

        ' Clearing before the fill keeps the previous filter's rows from mixing with the new
        ' result. The grid is then rebound to the refilled table.
        _historyColl.Clear()
        _historyColl.TableAdapter.FillByFilter(_historyColl.DataTable, _FindByName, _FindByCity, _FindByState, _FindByZip, _FindByClientName, _FindByContact, _FindByInspector, _startDate, _endDate)
        dgvInspectionHistory.DataSource = _historyColl.DataTable

        ' setup other UI elements not part of DataBinding
        UpdateTotals()

        ' Updates the GridView's group header.  Normally data binding does this for us when it applies the filter but since we 
        ' are doing it manually we need to do it manually here.
        DisplayGroupHeader()

    End Sub

#End Region

End Class
End Namespace
