Imports NUnit.Framework
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess

Namespace Common2
    ''' <summary>
    ''' Invoices (R12) on the IVR5 database, against the SQL Server stand-in (IVR5_CONNECTION, or the
    ''' stand-in's default port).
    ''' </summary>
    <TestFixture()> Public Class InvoicingTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        ''' <summary>
        ''' An invoice saved with its line items reads back with them, and its total taxes only the
        ''' selected taxable lines: 2 x 10.00 taxable, 5.00 untaxed, rate 0.08 give 26.60.
        ''' </summary>
        <Test()> Public Sub InvoiceWithLineItemsIsSavedAndTotalled()
            Dim Invoices As New InvoicesCollection(False)
            Invoices.Load()
            Dim Invoice As InvoicesRow = Invoices.DataTable.NewInvoicesRow()
            Invoice.TaxRate = 0.08
            Invoice.InvoiceNumber = "T-" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Invoices.DataTable.AddInvoicesRow(Invoice)
            Invoices.Save(Invoice)
            Assert.That(Invoice.ID, Iz.GreaterThan(0))

            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 2, "Roof", 10D, True, True, Nothing)
            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 1, "Travel", 5D, False, True, Nothing)
            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 3, "Not chosen", 100D, True, False, Nothing)
            Invoices.Save(Invoice)

            Dim Reread As New InvoicesCollection(False)
            Reread.Load()
            Dim Row As InvoicesRow = Reread.DataTable.FindByID(Invoice.ID)
            Assert.AreEqual(Invoice.InvoiceNumber, Row.InvoiceNumber)
            Assert.AreEqual(3, Row.LineItemsTable.Rows.Count)
            Assert.AreEqual(26.6, CDbl(Row.GrandTotal), 0.0001)
            Assert.AreEqual(20D, Row.PreTaxAmount)
            Assert.AreEqual(5D, Row.UntaxedAmount)
        End Sub

    End Class
End Namespace
