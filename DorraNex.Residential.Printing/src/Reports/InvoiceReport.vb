Imports DataDynamics.ActiveReports
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Common.Invoicing.DAL

Namespace Reports
    ''' <summary>
    ''' The printed invoice: the company header on the first page, the invoice number and the
    ''' client it is billed to, one line per selected line item (quantity, description, cost,
    ''' amount), then the totals (taxable, tax, untaxed, total), the payment, the fine print and
    ''' the invoice's footer text.
    ''' </summary>
    Public Class InvoiceReport
        Inherits EnhancedReport

        Public ReadOnly PrintOptions As Options.PrintOptions
        Public ReadOnly Invoice As InvoiceAccess.InvoicesRow
        Public ReadOnly LineItems As New DataTable("LineItems")

        Private ReadOnly tbTitle As New TextBox() With {.Height = 0.35!, .Width = 6.5!}
        Private ReadOnly tbBillTo As New TextBox() With {.Top = 0.45!, .Height = 0.2!, .Width = 4.0!}
        Private ReadOnly tbNumber As New TextBox() With {.Top = 0.45!, .Left = 4.25!, .Height = 0.2!, .Width = 2.25!}
        Private ReadOnly tbQuantity As New TextBox() With {.DataField = "Quantity", .Height = 0.2!, .Width = 0.6!}
        Private ReadOnly tbDescription As New TextBox() With {.DataField = "Description", .Left = 0.7!, .Height = 0.2!, .Width = 3.6!}
        Private ReadOnly tbCost As New TextBox() With {.DataField = "Cost", .Left = 4.4!, .Height = 0.2!, .Width = 1.0!, .OutputFormat = "C"}
        Private ReadOnly tbAmount As New TextBox() With {.DataField = "Amount", .Left = 5.5!, .Height = 0.2!, .Width = 1.0!, .OutputFormat = "C"}
        Private ReadOnly tbTotals As New TextBox() With {.Top = 0.1!, .Height = 0.2!, .Width = 6.5!}
        Private ReadOnly tbRemarks As New TextBox() With {.Top = 0.4!, .Height = 0.2!, .Width = 6.5!}

        Public Sub New(ByVal PrintOptions As Options.PrintOptions, ByVal CompanyInfoHeader As OverlayReport, _
                       ByVal CommonFooter As OverlayReport, ByVal Invoice As InvoiceAccess.InvoicesRow)
            MyBase.New("Invoice", Nothing, CommonFooter, CompanyInfoHeader, Nothing)
            Me.PrintOptions = PrintOptions
            Me.Invoice = Invoice

            LineItems.Columns.Add("Quantity", GetType(Integer))
            LineItems.Columns.Add("Description", GetType(String))
            LineItems.Columns.Add("Cost", GetType(Decimal))
            LineItems.Columns.Add("Amount", GetType(Decimal))

            tbTitle.Style = "font-size: 16pt; font-weight: bold; text-align: center; "
            tbNumber.Style = "text-align: right; "
            tbCost.Style = "text-align: right; "
            tbAmount.Style = "text-align: right; "
            tbTotals.Style = "text-align: right; "
            Dim Header As New ReportHeader() With {.Height = 0.8!}
            Header.Controls.Add(tbTitle)
            Header.Controls.Add(tbBillTo)
            Header.Controls.Add(tbNumber)
            Dim Detail As New Detail() With {.Height = 0.22!}
            Detail.Controls.Add(tbQuantity)
            Detail.Controls.Add(tbDescription)
            Detail.Controls.Add(tbCost)
            Detail.Controls.Add(tbAmount)
            Dim Footer As New ReportFooter() With {.Height = 0.7!}
            Footer.Controls.Add(tbTotals)
            Footer.Controls.Add(tbRemarks)
            Sections.Add(Header)
            Sections.Add(New PageHeader())
            Sections.Add(Detail)
            Sections.Add(New PageFooter())
            Sections.Add(Footer)

            DataSource = LineItems
        End Sub

        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
            MyBase.OnReportStart(sender, e)
            tbTitle.Text = Name
            LineItems.Rows.Clear()
            If Invoice Is Nothing Then Return

            ' The totals are worked out as the invoice editor does, from the selected line items.
            InvoiceAccess.InvoicesCollection.UpdateCalculations(Invoice)
            For Each Item As InvoiceAccess.InvoiceLineItemsRow In Invoice.LineItemsTable
                If Item.RowState = DataRowState.Deleted OrElse Item.RowState = DataRowState.Detached Then Continue For
                If Not Item.IsSelected Then Continue For
                LineItems.Rows.Add(Item.Quantity, Item.Description, Item.Cost, CType(Item.Quantity, Decimal) * Item.Cost)
            Next

            tbNumber.Text = "Invoice #: " & If(Invoice.IsInvoiceNumberNull, "", Invoice.InvoiceNumber)
            tbBillTo.Text = "Bill To:" & JoinLines(Field(Invoice, "ContactName"), Field(Invoice, "ContactCompany"), _
                Field(Invoice, "ContactAddressStreet"), _
                String.Join(" ", New String() {Field(Invoice, "ContactAddressCity"), Field(Invoice, "ContactAddressState"), Field(Invoice, "ContactAddressZip")}).Trim())

            Dim Tax As Decimal = Invoice.PreTaxAmount * CDec(Invoice.TaxRate)
            tbTotals.Text = String.Format("Taxable: {0:C}   Tax ({1:0.##%}): {2:C}   Untaxed: {3:C}   Total: {4:C}", _
                Invoice.PreTaxAmount, Invoice.TaxRate, Tax, Invoice.UntaxedAmount, Invoice.PreTaxAmount + Tax + Invoice.UntaxedAmount)

            Dim Paid As String = Nothing
            If Invoice.InvoiceIsPaid Then
                Paid = "Paid" & If(Invoice.IsDatePaidNull, "", " " & Invoice.DatePaid.ToShortDateString()) & _
                    If(Invoice.IsPaidByNull, "", " by " & Invoice.PaidBy)
            End If
            tbRemarks.Text = JoinLines(Paid, Field(Invoice, "FinePrint"), Field(Invoice, "Footer")).TrimStart()
        End Sub

        Private Shared Function Field(ByVal Row As DataRow, ByVal Column As String) As String
            If Row.IsNull(Column) Then Return String.Empty
            Return CStr(Row(Column)).Trim()
        End Function

        Private Shared Function JoinLines(ByVal ParamArray Lines() As String) As String
            Dim Text As String = String.Empty
            For Each Line As String In Lines
                If Not String.IsNullOrEmpty(Line) Then Text &= vbCrLf & Line
            Next
            Return Text
        End Function
    End Class
End Namespace
