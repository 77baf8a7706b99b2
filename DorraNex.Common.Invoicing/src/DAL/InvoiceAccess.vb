' Wraps the invoice and master line-item tables in typed collections. A new invoice row gets the
' default tax rate, empty fine print and footer, and a copy of each master line item. Saving
' recomputes each invoice's taxable and untaxed subtotals from its selected line items before
' writing. The single-row save also points that invoice's line items at its ID and writes them
' with their own adapter.
Option Compare Text
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.Globals
Imports DorraNex.Common.Logging
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccessTableAdapters
Imports System.Data

Namespace DAL
Partial Class InvoiceAccess

   Public Class InvoicesCollection : Inherits IVTypedRootCollection(Of InvoicesDataTable, InvoicesRow, InvoicesTableAdapter)

      ''' <summary>
      ''' Creates a new observer and loads it with the data
      ''' </summary>
      Public Sub New()
         Me.New(True)
      End Sub

      Public Sub New(AutoLoad As Boolean)
         MyBase.New("Invoice", "Invoices", "Invoice's", "Invoices")

         If AutoLoad Then Load()
      End Sub

      Public Overrides ReadOnly Property IsSorted() As Boolean
         Get
            Return False
         End Get
      End Property

      Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
         ' Defaults are set before the master items are copied, so the row is fully initialised
         ' when its line items are attached.
         Dim row As InvoicesRow = MyBase.CreateNewRow_Implementation()
         With row
            .TaxRate = CommonOptions.DefaultTaxRate
            .FinePrint = String.Empty
            .Footer = String.Empty
         End With
         ' The master items are loaded again from the database each time a row is created.
         CopyMasterLineItems(row)
         Return row
      End Function

      Public Overrides Sub Load(Optional ByVal SuppressCurrentIDChangedEvent As Boolean = False)
         ' The flag stays raised while the table is replaced and post-processed, so no current-ID
         ' change is signalled until the new data is bound.
         SuppressCurrentIDChanged = True
         _DataTable = TableAdapter.GetData()
         DoPostLoadProcess()
         DataSource = _DataTable
         SuppressCurrentIDChanged = False
      End Sub

      Public Overrides Function Save() As Integer
         For Each Row As InvoicesRow In Rows
            ' Deleted rows are skipped because reading their columns throws.
            If Row.RowState = DataRowState.Deleted Then Continue For
            UpdateCalculations(Row)
         Next
         ' Only the invoices table is written here; line items are written only by the single-row
         ' overload.
         Return TableAdapter.Update(_DataTable)
      End Function

      Public Overrides Function Save(ByVal Row As System.Data.DataRow) As Integer
         Dim InvoiceRow As InvoicesRow = DirectCast(Row, InvoicesRow)
         UpdateCalculations(InvoiceRow)

         ' Line items are repointed after the base save, so they take whatever ID the invoice row
         ' holds once it has been saved.
         Dim Results As Integer = MyBase.Save(InvoiceRow)
         For Each LineItem As InvoiceLineItemsRow In InvoiceRow.LineItemsTable.Rows
            If LineItem.RowState = DataRowState.Detached OrElse LineItem.RowState = DataRowState.Deleted Then Continue For
            If InvoiceRow.ID <> LineItem.Invoice_ID Then LineItem.Invoice_ID = InvoiceRow.ID
         Next

         Dim LineItemsTA As New InvoiceLineItemsTableAdapter
         LineItemsTA.Update(InvoiceRow.LineItemsTable)

         Return Results
      End Function

      Private Sub CopyMasterLineItems(ByVal Invoice As InvoicesRow)
         If (Invoice Is Nothing) Then Return
         Dim Items As New InvoiceAccess.MasterInvoiceItemsCollection(True)
         For Each Item As MasterInvoiceLineItemsRow In Items.Rows
            With Item
               ' Each copy is attached to this invoice with 0 as its second argument, and all
               ' other values come from the master row.
               Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 0, .Description, .Cost, .IsTaxable, .IsSelected, .VirtualColumnsXML)
            End With
         Next
      End Sub

      ''' <summary>
      ''' A selected taxable item with quantity 2 and cost 5.00 adds 10.00 to PreTaxAmount.
      ''' Unselected, detached and deleted items add nothing, and no tax is applied here.
      ''' </summary>
      Public Shared Sub UpdateCalculations(ByVal Row As InvoicesRow)
         If Row Is Nothing Then Return
         With Row
            .UntaxedAmount = 0
            .PreTaxAmount = 0

            For Each Item As InvoiceLineItemsRow In Row.LineItemsTable
               If Item.RowState = DataRowState.Detached OrElse Item.RowState = DataRowState.Deleted Then Continue For
               If Item.IsSelected Then
                  If Item.IsTaxable Then
                     .PreTaxAmount += CType(Item.Quantity, Decimal) * Item.Cost
                  Else
                     .UntaxedAmount += CType(Item.Quantity, Decimal) * Item.Cost
                  End If
               End If
            Next
         End With
      End Sub

   End Class

   Public Class MasterInvoiceItemsCollection : Inherits IVTypedRootCollection(Of MasterInvoiceLineItemsDataTable, MasterInvoiceLineItemsRow, MasterInvoiceLineItemsTableAdapter)

      Public Sub New()
         Me.New(True)
      End Sub

      Public Sub New(AutoLoad As Boolean)
         MyBase.New("Invoice Line Item", "Invoice Line Items", "Invoice Line Item's", "Invoice Line Items")
         If AutoLoad Then Load()
      End Sub

      Public Function FindItemByDescription(ByVal Description As String) As MasterInvoiceLineItemsRow
         ' Single quotes are doubled so a value such as Bob's Fee becomes 'Bob''s Fee' in the
         ' filter.
         Dim FindFilter As String = String.Format("Description = '{0}'", Replace(Description, "'", "''"))
         Dim Rows() As MasterInvoiceLineItemsRow = DataTable.Select(FindFilter)
         ' Returns Nothing when there are no matches and also when there is more than one.
         If Rows Is Nothing OrElse Rows.Length <> 1 Then Return Nothing
         Return Rows(0)
      End Function

   End Class


End Class
End Namespace
