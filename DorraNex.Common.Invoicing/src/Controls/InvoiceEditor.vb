' Edits one invoice row in a Windows Forms user control. LoadFrom must run first, because it
' stores the row that the other members read and write. It binds the tax rate, fine print and
' footer to the row, fills the line item grid, and passes the payment and contact parts to child
' editors. Edits to fields and line items mark the shared dirty state and recalculate the
' displayed totals. Save copies the values that are not bound back into the row.
Imports BriroZo.Utils.UI
Imports DorraNex.Common.Invoicing.DAL
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess
Imports DorraNex.Common.Invoicing.Forms
Imports BriroZo.DAL.Base

Namespace Controls
Public Class InvoiceEditor
    Inherits System.Windows.Forms.UserControl

    Private _Invoice As InvoicesRow

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Joins this control's dirty tracking with the contact editor's, so a change in either one
        ' counts for both.
        DirtyStateManager.Link(ceMain.DirtyStateManager)
        BriroZo.Utils.UI.Toolbars.MakeControlToolbar(toolsLineItems)
    End Sub
    Private Sub RefreshLineItems()
        If _Invoice IsNot Nothing Then
            ' The invoice row has no line item table, so there is nothing to enable or total.
            If _Invoice.LineItemsTable Is Nothing Then Return
            ' Edit and Delete act on the current row, so they are enabled only when the binding
            ' source has rows.
            toolbtnEdit.Enabled = (bindLineItems.Count > 0)
            toolbtnDelete.Enabled = toolbtnEdit.Enabled
            CalculateTotal()
        End If

    End Sub

    Private Sub CalculateTotal()
        If _Invoice Is Nothing Then Return
        ' Refreshes the row's computed amounts before they are shown.
        InvoicesCollection.UpdateCalculations(_Invoice)
        txtTaxedAmt.Text = _Invoice.PreTaxAmount.ToString("F")
        txtUntaxedAmt.Text = _Invoice.UntaxedAmount.ToString("F")
        ' Parses the two amount boxes back to numbers and adds tax to the taxed part only. For
        ' example, taxed 100.00 at rate 0.08 plus untaxed 20.00 gives 8 + 100 + 20 = 128.00.
        txtTotal.Text = String.Format("{0:F}", CDbl(txtTaxedAmt.Text) * Convert.ToDouble(nudTaxRate.Value) + CDbl(txtTaxedAmt.Text) + CDbl(txtUntaxedAmt.Text))
    End Sub

    Public Sub LoadFrom(ByVal Invoice As InvoicesRow)

        _Invoice = Invoice

        ' With OnValidation, the row is updated only when the control validates. A null TaxRate
        ' shows as "0.00".
        nudTaxRate.DataBindings.Add("Value", _Invoice, "TaxRate", True, DataSourceUpdateMode.OnValidation, "0.00", "F")
        txtFinePrint.DataBindings.Add("Text", _Invoice, "FinePrint", False, DataSourceUpdateMode.OnValidation, String.Empty)
        txtFooter.DataBindings.Add("Text", _Invoice, "Footer", False, DataSourceUpdateMode.OnValidation, String.Empty)
        ' The invoice number is not data-bound, so Save copies it back by hand.
        txtInvoiceNum.Text = _Invoice.InvoiceNumber

        grdLineItems.AutoGenerateColumns = False

        ' The grid reads line items through this binding source, which the toolbar and
        ' double-click handlers also use to find the current row.
        bindLineItems.DataSource = _Invoice.LineItemsTable
        pteMain.LoadFrom(_Invoice.Cost.Payment)
        ceMain.LoadFrom(_Invoice.Contact)
        RefreshLineItems()
    End Sub

    Public Sub Save()

        ' Ends the line item edit a ticked check box leaves open, so the row saves what is shown.
        bindLineItems.EndEdit()
        ' Assumes LoadFrom has already set _Invoice.
        _Invoice.InvoiceNumber = txtInvoiceNum.Text
        pteMain.SaveTo(_Invoice.Cost.Payment)
        ceMain.SaveTo(_Invoice.Contact)


    End Sub

    Private Sub EditableControl_ValueChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles txtInvoiceNum.TextChanged, txtFooter.TextChanged, txtFinePrint.TextChanged, nudTaxRate.ValueChanged
        DirtyStateManager.IsDirty = True
    End Sub
    Private Sub NumericUpDown_ValueChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles txtUntaxedAmt.TextChanged, txtUntaxedAmt.TextChanged, nudTaxRate.ValueChanged
        CalculateTotal()
    End Sub
    Private Sub toolsLineItems_ItemClicked(ByVal Sender As Object, ByVal E As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles toolsLineItems.ItemClicked
        Select Case True
            Case E.ClickedItem Is toolbtnNew
                ' The new row is added to the table only after the dialog returns OK, so Cancel
                ' leaves the table unchanged.
                Dim lineItem As InvoiceLineItemsRow = _Invoice.LineItemsTable.NewInvoiceLineItemsRow
                If InvoiceLineItemEditorDialog.Display(lineItem) = DialogResult.OK Then
                    ' Links the line to this invoice before the row joins the table.
                    lineItem.Invoice_ID = _Invoice.ID
                    lineItem.IsSelected = True
                    _Invoice.LineItemsTable.AddInvoiceLineItemsRow(lineItem)
                    RefreshLineItems()
                    DirtyStateManager.IsDirty = True
                End If
            Case E.ClickedItem Is toolbtnEdit
                If InvoiceLineItemEditorDialog.Display(bindLineItems.Current.Row) = DialogResult.OK Then
                    RefreshLineItems()
                    DirtyStateManager.IsDirty = True
                End If
            Case E.ClickedItem Is toolbtnDelete
                ' Marks the current row as deleted in its table.
                bindLineItems.Current.Row.Delete()
                DirtyStateManager.IsDirty = True
        End Select
    End Sub

    Private Sub bindLineItems_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bindLineItems.CurrentItemChanged, bindLineItems.CurrentChanged
        RefreshLineItems()
    End Sub

    Private Sub grdLineItems_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLineItems.CellContentClick
        If colSelected.DisplayIndex = e.ColumnIndex Then
            ' Pushes the check box value into the row at once, so the recalculation uses the new
            ' tick instead of waiting for the cell to lose focus.
            grdLineItems.CommitEdit(DataGridViewDataErrorContexts.CurrentCellChange)
            RefreshLineItems()
        End If
    End Sub

    Private Sub grdLineItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLineItems.DoubleClick
        ' Converts the screen mouse position to grid coordinates, so only double-clicks on a cell,
        ' not on headers or blank space, open the editor.
        Dim hit As DataGridView.HitTestInfo = grdLineItems.HitTest(grdLineItems.PointToClient(Control.MousePosition).X, grdLineItems.PointToClient(Control.MousePosition).Y)
        Select Case hit.Type
            Case DataGridViewHitTestType.Cell
                If InvoiceLineItemEditorDialog.Display(bindLineItems.Current.Row) = DialogResult.OK Then
                    RefreshLineItems()
                    DirtyStateManager.IsDirty = True
                End If
        End Select
    End Sub
End Class
End Namespace
