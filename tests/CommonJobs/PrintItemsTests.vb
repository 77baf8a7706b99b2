Imports NUnit.Framework
Imports DorraNex.Common.Printing.Controls
Imports DorraNex.Common.Printing.DAL
Imports DorraNex.Residential.Printing.Enums

Namespace CommonJobs
    ''' <summary>
    ''' The print options' item chooser (DorraNex.Common.Printing PrintItemsManager) over the Residential report's
    ''' sections: items are added and removed, and the print order follows.
    ''' </summary>
    <TestFixture()> Public Class PrintItemsTests

        Private Shared Function Order(ByVal Items As PrintItemsDataTable) As PrintSectionTypeEnum()
            Return Items.SelectedItems.Cast(Of DataRowView)().Select(Function(V) CType(CType(V.Row, PrintItemsRow).PrintSectionType, PrintSectionTypeEnum)).ToArray()
        End Function

        <Test()> Public Sub ChosenItemsArePrintedInTheOrderChosen()
            DorraNex.Residential.Printing.Globals.InitializePrinting()
            Dim Items As New PrintItemsDataTable
            For Each Section As PrintsectionsRow In PrintSectionsDataTable.MainInstance.Rows
                Items.AddRow(Section)
            Next
            Dim Row As Func(Of PrintSectionTypeEnum, PrintItemsRow) = Function(T) Items.Rows.Cast(Of PrintItemsRow)().Single(Function(R) R.PrintSectionType = T)

            Using Host As New Form, Manager As New PrintItemsManager
                Host.Controls.Add(Manager)
                Host.Show()
                Manager.PrintItems = Items

                Modal.Find(Of AvailablePrintItemsTree)(Manager, "AvailablePrintItemsTree").SelectedItem = Row(PrintSectionTypeEnum.Narrative)
                Modal.Find(Of Button)(Manager, "btnAdd").PerformClick()
                Assert.AreEqual(New PrintSectionTypeEnum() {PrintSectionTypeEnum.Narrative}, Order(Items))

                ' The covers keep their own places; the document sections are headings only.
                Modal.Find(Of Button)(Manager, "btnAddAll").PerformClick()
                Assert.AreEqual(New PrintSectionTypeEnum() {PrintSectionTypeEnum.BlankCoverPage, PrintSectionTypeEnum.CoverPage, _
                    PrintSectionTypeEnum.Narrative, PrintSectionTypeEnum.TOC, PrintSectionTypeEnum.Summary, PrintSectionTypeEnum.General, _
                    PrintSectionTypeEnum.AddendumPictures, PrintSectionTypeEnum.FillIn}, Order(Items))

                Dim Chosen As ListBox = Modal.Find(Of ListBox)(Modal.Find(Of PrintItemsList)(Manager, "SelectedPrintItemsList"), "lbMain")
                Chosen.SelectedIndex = 3
                Modal.Find(Of Button)(Manager, "btnRemove").PerformClick()
                Assert.IsFalse(Row(PrintSectionTypeEnum.TOC).Selected)
                Assert.AreEqual(New Integer?() {1, 2, 3, 4, 5}, New PrintSectionTypeEnum() {PrintSectionTypeEnum.Narrative, PrintSectionTypeEnum.Summary, _
                    PrintSectionTypeEnum.General, PrintSectionTypeEnum.AddendumPictures, PrintSectionTypeEnum.FillIn}.Select(Function(T) Row(T).PrintOrder).ToArray())
                Assert.AreSame(Row(PrintSectionTypeEnum.TOC), Modal.Find(Of AvailablePrintItemsTree)(Manager, "AvailablePrintItemsTree").SelectedItem)
                Assert.IsTrue(Modal.Find(Of Button)(Manager, "btnAddAll").Enabled)
            End Using
        End Sub

    End Class
End Namespace
