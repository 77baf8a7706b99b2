Imports NUnit.Framework
Imports DorraNex.Common
Imports DorraNex.Common.History

Namespace CommonJobs
    ''' <summary>
    ''' The inspection history panel as the Residential program derives it: an entry is
    ''' created, marked paid and deleted from its tool buttons, and the totals follow.
    ''' </summary>
    <TestFixture()> Public Class HistoryPanelTests

        Private Class HistoryPanel
            Inherits MDIPanels.InspectionHistoryBase
        End Class

        <OneTimeSetUp()> Public Sub SetUp()
            Modal.UseStandIn()
            Modal.UseDynamicMenus()
        End Sub

        Private Shared Sub Click(ByVal Panel As Control, ByVal Button As String)
            For Each Strip As ToolStrip In All(Of ToolStrip)(Panel)
                If Strip.Items.ContainsKey(Button) Then
                    Strip.Items(Button).PerformClick()
                    Return
                End If
            Next
            Assert.Fail("No tool " & Button)
        End Sub

        Private Shared Function All(Of T As Control)(ByVal Parent As Control) As IEnumerable(Of T)
            Return Parent.Controls.OfType(Of T)().Concat(Parent.Controls.Cast(Of Control)().SelectMany(Function(C) All(Of T)(C)))
        End Function

        Private Shared Function Total(ByVal Panel As Control, ByVal Box As String) As String
            Return Modal.Find(Of TextBox)(Panel, Box).Text
        End Function

        <Test()> Public Sub AnEntryIsCreatedPaidAndDeletedWithTheTotals()
            Dim Client As String = "Client " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm, Panel As New HistoryPanel
                Panel.Dock = DockStyle.Fill
                Host.Controls.Add(Panel)
                Host.Show()
                ' The panel's client filter keeps this test's entries alone in view.
                Modal.Find(Of TextBox)(Panel, "tbClientName").Text = Client

                ' The run-time's InputBox is a plain Form.
                Modal.WhenShown(Function(F) F.GetType() Is GetType(Form), Sub(F)
                                                  All(Of TextBox)(F).First().Text = "Elm Street"
                                                  F.AcceptButton.PerformClick()
                                              End Sub)
                Modal.WhenShown(Of InspectionHistoryInfoDialog)(Sub(D)
                                                                   Modal.Find(Of TextBox)(D, "tbClientName").Text = Client
                                                                   Modal.Find(Of TextBox)(D, "tbTaxedAmount").Text = "100"
                                                                   Modal.Find(Of TextBox)(D, "tbUntaxedAmount").Text = "20"
                                                                   Modal.Find(Of TextBox)(D, "tbTaxRate").Text = "0.08"
                                                                   Modal.Find(Of Controls.DistanceBox)(D, "dbDistance").Distance = 12.0F
                                                                   Modal.WhenShown("MessageBoxForm", Sub(M) M.Close())
                                                                   Modal.Find(Of Button)(D, "btnOK").PerformClick()
                                                               End Sub)
                Click(Panel, "tsbtnNewHistory")
                Assert.AreEqual(FormatCurrency(120D), Total(Panel, "tbTotalFeesOutstanding"))
                Assert.AreEqual(FormatCurrency(8D), Total(Panel, "tbTotalTaxesOutstanding"))
                Assert.AreEqual(FormatCurrency(0D), Total(Panel, "tbTotalPaid"))
                Assert.AreEqual(FormatCurrency(128D), Total(Panel, "tbTotalFeesAndTaxes"))
                Assert.AreEqual("12.00", Total(Panel, "tbTotalDistance"))

                Modal.WhenShown(Of InspectionHistoryInfoDialog)(Sub(D)
                                                                   Modal.Find(Of CheckBox)(D, "cbInvoicePaid").Checked = True
                                                                   Modal.Find(Of Button)(D, "btnOK").PerformClick()
                                                               End Sub)
                Click(Panel, "tsbtnEditHistory")
                Assert.AreEqual(FormatCurrency(128D), Total(Panel, "tbTotalPaid"))
                Assert.AreEqual(FormatCurrency(0D), Total(Panel, "tbTotalOutstanding"))

                Modal.WhenShown(Of Forms.ConfirmDeleteDialog)(Sub(D)
                                                                  Modal.WhenShown("MessageBoxForm", Sub(M) M.Close())
                                                                  Modal.Find(Of Button)(D, "btnDelete").PerformClick()
                                                              End Sub)
                Click(Panel, "tsbtnDeleteHistory")
                Assert.AreEqual(0, Modal.Find(Of DataGridView)(Panel, "dgvInspectionHistory").Rows.Count)
                Assert.AreEqual(FormatCurrency(0D), Total(Panel, "tbTotalFeesAndTaxes"))
            End Using
        End Sub

        ''' <summary>
        ''' The entry's distance calculator (DistanceBox's drop-down): once the end reading no
        ''' longer reads as a number, OK is off and no earlier total is left to write back.
        ''' </summary>
        <Test()> Public Sub TheDistanceCalculatorDropsItsTotalWhenAReadingIsCleared()
            Using Calculator As New Forms.DropDownForms.DistanceCalculator
                Modal.Find(Of TextBox)(Calculator, "tbDistanceStart").Text = "100"
                Modal.Find(Of TextBox)(Calculator, "tbDistanceEnd").Text = "150"
                Assert.AreEqual(50.0F, Calculator.TotalDistance)
                Modal.Find(Of TextBox)(Calculator, "tbDistanceEnd").Text = String.Empty
                Assert.IsFalse(Modal.Find(Of Button)(Calculator, "btnOK").Enabled)
                Assert.IsNull(Calculator.TotalDistance)
            End Using
        End Sub

        ''' <summary>The grid's last row is deleted: the row goes, and the panel goes on.</summary>
        <Test()> Public Sub TheLastRowIsDeleted()
            Dim Client As String = "Client " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim History As New History.DAL.InspectionHistoryCollection(True)
            For Each Name As String In New String() {"First", "Last"}
                Dim Row As InspectionHistoryAccess.InspectionHistoryRow = History.CreateNewRow()
                Row.Name = Name
                Row.ClientName = Client
                History.DataTable.AddInspectionHistoryRow(Row)
                Row.DateOfInspection = Today
                History.Save(Row)
            Next
            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm, Panel As New HistoryPanel
                Panel.Dock = DockStyle.Fill
                Host.Controls.Add(Panel)
                Host.Show()
                Modal.Find(Of TextBox)(Panel, "tbClientName").Text = Client
                Click(Panel, "tsbtnFindBy")
                Dim Grid As DataGridView = Modal.Find(Of DataGridView)(Panel, "dgvInspectionHistory")
                Grid.CurrentCell = Grid.Rows(1).Cells("InspectionName")

                Modal.WhenShown(Of Forms.ConfirmDeleteDialog)(Sub(D)
                                                                  Modal.WhenShown("MessageBoxForm", Sub(M) M.Close())
                                                                  Modal.Find(Of Button)(D, "btnDelete").PerformClick()
                                                              End Sub)
                Click(Panel, "tsbtnDeleteHistory")
                Assert.AreEqual(New String() {"First"}, Grid.Rows.Cast(Of DataGridViewRow)().Select(Function(R) CStr(R.Cells("InspectionName").Value)).ToArray())
            End Using
        End Sub

        ''' <summary>
        ''' Find with the start date after the end date is refused: the printout keeps the dates of
        ''' the last Find, whose rows it lists.
        ''' </summary>
        <Test()> Public Sub ARefusedDateRangeIsNotPrinted()
            Dim Client As String = "Client " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim History As New History.DAL.InspectionHistoryCollection(True)
            Dim Row As InspectionHistoryAccess.InspectionHistoryRow = History.CreateNewRow()
            Row.Name = "Elm Street"
            Row.ClientName = Client
            History.DataTable.AddInspectionHistoryRow(Row)
            Row.DateOfInspection = #2/1/2009#
            History.Save(Row)
            Using Host As New DorraNex.Common.MDIPanels.MDIPanelManagerForm, Panel As New HistoryPanel
                Panel.Dock = DockStyle.Fill
                Host.Controls.Add(Panel)
                Host.Show()
                Modal.Find(Of TextBox)(Panel, "tbClientName").Text = Client
                Modal.Find(Of DateTimePicker)(Panel, "dtpStartDate").Value = #1/1/2009#
                Modal.Find(Of DateTimePicker)(Panel, "dtpEndDate").Value = #3/1/2009#
                Click(Panel, "tsbtnFindBy")
                Modal.Find(Of DateTimePicker)(Panel, "dtpStartDate").Value = #4/1/2009#
                Modal.WhenShown("MessageBoxForm", Sub(M) M.Close())
                Click(Panel, "tsbtnFindBy")

                Dim Printed As DataDynamics.ActiveReports.Document.Document = Nothing
                Modal.WhenShown(Of DorraNex.Common.Printing.Forms.ReportViewer)(Sub(V)
                                                                                   Printed = CType(V.GetType().GetField("ViewedDocument", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(V), DataDynamics.ActiveReports.Document.Document)
                                                                                   V.Close()
                                                                               End Sub)
                ' The banner's print button, clicked.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Modal.Find(Of Control)(Panel, "PrintButton"), New Object() {EventArgs.Empty})
                Dim Texts As String() = Printed.Pages.SelectMany(Function(P) P.DrawItems).OfType(Of DataDynamics.ActiveReports.Document.TextItem)().Select(Function(T) T.Text).ToArray()
                Assert.That(Texts, Has.Member(#1/1/2009#.ToShortDateString() & " - " & #3/1/2009#.ToShortDateString()))
                Assert.That(Texts, Has.Member("Elm Street"))
            End Using
        End Sub

    End Class
End Namespace
