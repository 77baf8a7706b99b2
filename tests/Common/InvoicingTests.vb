Imports NUnit.Framework
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccessTableAdapters
Imports DorraNex.Common.DAL.Collections

Namespace Common
    ''' <summary>
    ''' Invoices on the IVR5 database, against the SQL Server stand-in (IVR5_CONNECTION, or the
    ''' stand-in's default port).
    ''' </summary>
    <TestFixture()> Public Class InvoicingTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
            ' A new invoice takes the options' default tax rate; its editor's text boxes need the mouse menus.
            CommonJobs.Modal.UseDynamicMenus()
            Global.DorraNex.Residential.Options.ProgramOptions.Initialize(New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), "ProgramOptions_" & Guid.NewGuid().ToString("N") & ".xml")))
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

        ''' <summary>
        ''' A master line item is saved as the manager's Add New saves it, comes onto a new invoice
        ''' and is ticked there with a quantity. The grid leaves that line in edit, and the
        ''' invoice's Save writes what the line shows.
        ''' </summary>
        <Test()> Public Sub MasterItemIsSavedAndUsedOnAnInvoice()
            Dim Tag As String = "Radon " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim Master As New MasterInvoiceItemsCollection(True)
            Dim Item As MasterInvoiceLineItemsRow = Master.CreateNewRow()
            Item.Description = Tag
            Item.Cost = 43D
            IVCollectionBase.SaveItem(Item)

            Dim Invoices As New InvoicesCollection(True)
            Dim Invoice As InvoicesRow = Invoices.CreateNewRow()
            Invoice.InvoiceNumber = Tag
            Using Host As New Form, Editor As New DorraNex.Common.Invoicing.Controls.InvoiceEditor
                Host.Controls.Add(Editor)
                Editor.LoadFrom(Invoice)
                Host.Show()
                ' As a tick in the grid's check box does: the line becomes current and stays in edit.
                Dim Grid As DataGridView = Editor.Controls.Find("grdLineItems", True)(0)
                Dim Line As DataGridViewRow = Grid.Rows.Cast(Of DataGridViewRow)().First(Function(R) CStr(R.Cells("colDescription").Value) = Tag)
                Grid.CurrentCell = Line.Cells("colSelected")
                Dim View As DataRowView = Line.DataBoundItem
                View.BeginEdit()
                View("IsSelected") = True
                View("Quantity") = 2
                Editor.Save()
                Invoices.Save(Invoice)
            End Using

            Dim Saved As InvoiceLineItemsRow = New InvoiceLineItemsTableAdapter().GetData(Invoice.ID).Select("Description = '" & Tag & "'")(0)
            Assert.IsTrue(Saved.IsSelected)
            Assert.AreEqual(2, Saved.Quantity)
        End Sub

        ''' <summary>
        ''' A line added with the editor's Add New and then edited in the line item dialog: the
        ''' totals follow the edit at once (1 x 200.00 taxed at 0.1 gives 220.00).
        ''' </summary>
        <Test()> Public Sub EditedLineIsTotalled()
            Dim Invoices As New InvoicesCollection(False)
            Invoices.Load()
            Dim Invoice As InvoicesRow = Invoices.DataTable.NewInvoicesRow()
            Invoice.TaxRate = 0.1
            Invoices.DataTable.AddInvoicesRow(Invoice)
            Using Host As New Form, Editor As New DorraNex.Common.Invoicing.Controls.InvoiceEditor
                Host.Controls.Add(Editor)
                Editor.LoadFrom(Invoice)
                Host.Show()
                For Each Tool As String() In New String()() {New String() {"toolbtnNew", "100"}, New String() {"toolbtnEdit", "200"}}
                    Dim Cost As String = Tool(1)
                    CommonJobs.Modal.WhenShown(Of DorraNex.Common.Invoicing.Forms.InvoiceLineItemEditorDialog)(Sub(D)
                                                                                                                 CommonJobs.Modal.Find(Of TextBox)(D, "txtDescription").Text = "Roof"
                                                                                                                 CommonJobs.Modal.Find(Of NumericUpDown)(D, "nudQuantity").Value = 1
                                                                                                                 CommonJobs.Modal.Find(Of TextBox)(D, "txtCost").Text = Cost
                                                                                                                 CommonJobs.Modal.Find(Of CheckBox)(D, "chkTaxable").Checked = True
                                                                                                                 CommonJobs.Modal.Find(Of Button)(D, "btnSave").PerformClick()
                                                                                                             End Sub)
                    ' The tool as the mouse clicks it (the strip's ItemClicked).
                    Dim Strip As ToolStrip = CommonJobs.Modal.Find(Of ToolStrip)(Editor, "toolsLineItems")
                    GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                        .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items(Tool(0)))})
                Next
                Assert.AreEqual(1, Invoice.LineItemsTable.Rows.Count)
                Assert.AreEqual("220.00", CommonJobs.Modal.Find(Of TextBox)(Editor, "txtTotal").Text)
            End Using
        End Sub

        ''' <summary>General Info of an invoiced inspection: its cost editor loads the invoice by its own ID.</summary>
        <Test()> Public Sub CostEditorLoadsTheInvoiceByItsID()
            Dim Invoices As New InvoicesCollection(True)
            Dim Invoice As InvoicesRow = Invoices.DataTable.NewInvoicesRow()
            Invoice.InvoiceNumber = "T-" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Invoices.DataTable.AddInvoicesRow(Invoice)
            Invoices.Save(Invoice)
            Using Editor As New DorraNex.Common.Invoicing.Controls.InvoiceCostEditor
                Editor.LoadFrom(Invoice.Cost, Nothing)
                Assert.AreEqual("Edit Invoice...", Editor.Controls.Find("btnUpdate", True)(0).Text)
            End Using
        End Sub

        ''' <summary>
        ''' An invoice marked paid by someone, with no date paid yet, loads in the payment editor:
        ''' the box is ticked and the payer shown.
        ''' </summary>
        <Test()> Public Sub PaymentWithAPayerButNoDateLoads()
            Dim Invoices As New InvoicesCollection(True)
            Dim Invoice As InvoicesRow = Invoices.DataTable.NewInvoicesRow()
            Invoices.DataTable.AddInvoicesRow(Invoice)
            Invoice.Cost.Payment.PaidBy = "J. Smith"
            Using Editor As New DorraNex.Common.Invoicing.Controls.PaymentTrackingEditor
                Editor.LoadFrom(Invoice.Cost.Payment)
                Assert.IsTrue(CommonJobs.Modal.Find(Of CheckBox)(Editor, "chkMain").Checked)
                Assert.AreEqual("J. Smith", CommonJobs.Modal.Find(Of TextBox)(Editor, "txtPaidBy").Text)
            End Using
        End Sub

        ''' <summary>
        ''' A line deleted in the invoice dialog, which is then shut with its window's close box:
        ''' the invoice keeps the line, as after Close.
        ''' </summary>
        <Test()> Public Sub ClosingTheInvoiceDialogDropsItsEdits()
            Dim Invoices As New InvoicesCollection(True)
            Dim Invoice As InvoicesRow = Invoices.DataTable.NewInvoicesRow()
            Invoice.InvoiceNumber = "T-" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Invoices.DataTable.AddInvoicesRow(Invoice)
            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 1, "Roof", 10D, True, True, Nothing)
            Invoices.Save(Invoice)

            CommonJobs.Modal.WhenShown(Of DorraNex.Common.Invoicing.Forms.InvoiceEditorDialog)(Sub(D)
                                                                                                  Dim Strip As ToolStrip = CommonJobs.Modal.Find(Of ToolStrip)(D, "toolsLineItems")
                                                                                                  GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                                                                                                      .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items("toolbtnDelete"))})
                                                                                                  D.Close()
                                                                                              End Sub)
            Assert.AreEqual(DialogResult.Cancel, DorraNex.Common.Invoicing.Forms.InvoiceEditorDialog.Display(Invoice))
            Assert.AreEqual(DataRowState.Unchanged, Invoice.LineItemsTable.Rows(0).RowState)
        End Sub

        ''' <summary>
        ''' The invoice's one saved line deleted in the editor: Edit and Delete, which act on the
        ''' current line, are no longer enabled.
        ''' </summary>
        <Test()> Public Sub DeletingTheLastLineDisablesEditAndDelete()
            Dim Invoices As New InvoicesCollection(True)
            Dim Invoice As InvoicesRow = Invoices.DataTable.NewInvoicesRow()
            Invoice.InvoiceNumber = "T-" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Invoices.DataTable.AddInvoicesRow(Invoice)
            Invoice.LineItemsTable.AddInvoiceLineItemsRow(Invoice, 1, "Roof", 10D, True, True, Nothing)
            Invoices.Save(Invoice)
            Using Host As New Form, Editor As New DorraNex.Common.Invoicing.Controls.InvoiceEditor
                Host.Controls.Add(Editor)
                Editor.LoadFrom(Invoice)
                Host.Show()
                Dim Strip As ToolStrip = CommonJobs.Modal.Find(Of ToolStrip)(Editor, "toolsLineItems")
                GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(Strip, New Object() {New ToolStripItemClickedEventArgs(Strip.Items("toolbtnDelete"))})
                Assert.IsFalse(Strip.Items("toolbtnEdit").Enabled)
                Assert.IsFalse(Strip.Items("toolbtnDelete").Enabled)
            End Using
        End Sub

    End Class
End Namespace
