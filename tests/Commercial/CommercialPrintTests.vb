Imports System.IO
Imports NUnit.Framework
Imports DataDynamics.ActiveReports.Document
Imports DorraNex.Commercial.Printing.Objects
Imports CommercialDataSets = DorraNex.Commercial.DataSets

Namespace Commercial
    ''' <summary>The Commercial report's data (DorraNex.Commercial.Printing), read from an inspection's item files.</summary>
    <TestFixture()> Public Class CommercialPrintTests

        ''' <summary>
        ''' InspectionFullReport gathers each building through BuildingReportDataAssembler, which
        ''' walks the units' .order files down to the narratives: only selected narratives are printed,
        ''' numbered building.unit.narrative, with units x cost, and each unit's total is its estimate.
        ''' </summary>
        <Test()> Public Sub TheBuildingDataHoldsTheSelectedNarrativesWithTheirCosts()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComPrint_" & Guid.NewGuid().ToString("N")))
            Try
                Dim Data As New Global.DorraNex.Commercial.Printing.DataAssemblers.BuildingReportDataAssembler("Main Building", 2, WriteUnit(Temp), 0)

                Assert.AreEqual(1, Data.Narratives.Rows.Count)
                With Data.Narratives(0)
                    Assert.AreEqual("2.1.1", .NarrativeLineNumber)
                    Assert.AreEqual("Roof membrane is torn", .NarrativeSummary)
                    Assert.AreEqual("Roof", .CategoryName)
                    Assert.AreEqual(1000.0R, .TotalCost)
                End With
                Assert.AreEqual(1, Data.EstimatesByUnit.Rows.Count)
                Assert.AreEqual(1000.0R, Data.EstimatesByUnit(0).TotalCost)
            Finally
                If Temp.Exists Then Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' As InspectionFullReport assembles it, a building's totals run into the Summary of
        ''' Estimates, whose pages are numbered by the common footer, each carries the demo stamp, and
        ''' the document exports to a PDF of as many pages.
        ''' </summary>
        <Test()> Public Sub TheSummaryOfEstimatesRunsToNumberedStampedPagesAndAPdf()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComPrint_" & Guid.NewGuid().ToString("N")))
            Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
            Try
                Dim Totals As New Global.DorraNex.Commercial.Printing.DataSets.BuildingReportDataSet
                Using Data As New Global.DorraNex.Commercial.Printing.DataAssemblers.BuildingReportDataAssembler("Main Building", 1, WriteUnit(Temp), 0)
                    Totals.Merge(Data)
                End Using
                Dim Footer As New Global.DorraNex.Commercial.Printing.Overlays.CommonFooter()
                Using Doc As New BriroZo.ActiveReports.Documents.EnhancedDocument(), R As New Global.DorraNex.Commercial.Printing.Reports.SiteEstimatesReport(Nothing, Footer, Totals.EstimatesByUnit)
                    R.Run(True)
                    Doc.AppendDocument(R.Document)
                    Global.DorraNex.Commercial.Printing.Overlays.OverlayHelper.StampPageNos(Footer, Doc, Doc.Pages.Count)
                    Global.DorraNex.Commercial.Printing.Overlays.OverlayHelper.StampSampleMessage(Doc)

                    Dim Texts As String() = Doc.Pages.Cast(Of Page)().Select(Function(P) String.Join(" ", P.DrawItems.OfType(Of TextItem)().Select(Function(T) T.Text))).ToArray()
                    StringAssert.Contains("Main Building", Texts(0))
                    StringAssert.Contains("Unit A", Texts(0))
                    StringAssert.Contains(String.Format("Page {0} of {0}", Texts.Length), Texts(Texts.Length - 1))
                    For Each T As String In Texts
                        StringAssert.Contains(Global.DorraNex.Residential.Printing.Overlays.SampleStamp.StampText, T)
                    Next

                    BriroZo.ActiveReports.Exporters.PDFExporter.Export(Doc, FileName)
                    Using Pdf = PdfSharp.Pdf.IO.PdfReader.Open(FileName, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                        Assert.AreEqual(Texts.Length, Pdf.PageCount)
                    End Using
                End Using
            Finally
                If Temp.Exists Then Temp.Delete(True)
                File.Delete(FileName)
            End Try
        End Sub

        ''' <summary>
        ''' The Addendum Pictures section, run as InspectionFullReport runs it, gives the table
        ''' of contents its own entry once and none named after the report's class.
        ''' </summary>
        <Test()> Public Sub TheAddendumPicturesTakeOneTableOfContentsEntry()
            Dim Totals As New Global.DorraNex.Commercial.Printing.DataSets.BuildingReportDataSet
            Dim TOC As New BriroZo.ActiveReports.TOCItems
            Using R As New Global.DorraNex.Commercial.Printing.Reports.NarrativePicturesReport(Nothing, Nothing, New Global.DorraNex.Commercial.Printing.Overlays.CommonFooter(), Global.DorraNex.Commercial.Printing.Reports.NarrativePicturesReport.ReportTypeEnum.Addendum)
                R.DataSource = Totals.NarrativePictures
                R.Run(True)
                TOC.AddDocumentBookmarks(R.Document)
            End Using
            Assert.AreEqual(1, TOC.Rows.Count)
            Assert.AreEqual("Addendum Pictures", TOC(0).TOCItemText)
        End Sub

        ''' <summary>
        ''' General Information and the Summary of Estimates, run as InspectionFullReport runs
        ''' them, give the table of contents one entry each under their names.
        ''' </summary>
        <Test()> Public Sub GeneralInformationAndTheSummaryOfEstimatesTakeOneTableOfContentsEntryEach()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComPrint_" & Guid.NewGuid().ToString("N")))
            ' An inspection reads its contacts schema from the program's folders beside the running program.
            Dim Made As List(Of String) = CommercialStartTests.LayOutProgramFolders()
            Try
                Dim Totals As New Global.DorraNex.Commercial.Printing.DataSets.BuildingReportDataSet
                Using Data As New Global.DorraNex.Commercial.Printing.DataAssemblers.BuildingReportDataAssembler("Cedar Hall", 1, WriteUnit(Temp), 0)
                    Totals.Merge(Data)
                End Using
                Dim Inspections As Global.DorraNex.Commercial.Objects.InspectionsCollection = CType(Activator.CreateInstance( _
                    GetType(Global.DorraNex.Commercial.Objects.InspectionsCollection), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, _
                    Nothing, New Object() {Temp}, Nothing), Global.DorraNex.Commercial.Objects.InspectionsCollection)
                Dim Row As DataRow = Inspections.DataTable.NewRow
                Row("Key") = "001" : Row("Name") = "Cedar Hall"
                Inspections.DataTable.Rows.Add(Row)
                Temp.CreateSubdirectory("001")
                Dim TOC As New BriroZo.ActiveReports.TOCItems
                Dim Footer As New Global.DorraNex.Commercial.Printing.Overlays.CommonFooter()
                Using G As New Global.DorraNex.Commercial.Printing.Reports.GeneralInformationPage(Nothing, Footer, Inspections("001")), _
                      S As New Global.DorraNex.Commercial.Printing.Reports.SiteEstimatesReport(Nothing, Footer, Totals.EstimatesByUnit)
                    G.Run(True)
                    TOC.AddDocumentBookmarks(G.Document)
                    S.Run(True)
                    TOC.AddDocumentBookmarks(S.Document)
                End Using
                Dim Texts As String() = TOC.Rows.Cast(Of DataRow)().Select(Function(R) CStr(R("TOCItemText"))).ToArray()
                Assert.AreEqual(1, Texts.Count(Function(T) T = "General Information"), String.Join(", ", Texts))
                Assert.AreEqual(1, Texts.Count(Function(T) T = "Summary of Estimates"), String.Join(", ", Texts))
            Finally
                If Temp.Exists Then Temp.Delete(True)
                CommercialStartTests.RemoveProgramFolders(Made)
            End Try
        End Sub

        ''' <summary>
        ''' A narrative ticked by a double-click in the editor's list (DorraNex.Common SmartList over a
        ''' component's narratives) is saved selected and so reaches the building's report data; the
        ''' one left unticked does not. The unit reads its divisions where an inspection's unit copies
        ''' them from: the library's Items folder.
        ''' </summary>
        <Test()> Public Sub ANarrativeTickedInTheEditorsListReachesTheBuildingData()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComTick_" & Guid.NewGuid().ToString("N")))
            Try
                BriroZo.Data.ExtendedPropertiesManager.DataFile = New FileInfo(Path.Combine(CommercialStartTests.FindDataFolder(), "Settings/DorraNex.Commercial.dsxprops"))
                Dim Library As Global.DorraNex.Commercial.Objects.Library = CommercialEditorTests.LibrariesIn(Temp).Add("Test Library")
                Dim Narratives As Global.DorraNex.Commercial.Objects.NarrativesCollection = Library.Divisions.Add("Exterior").Sections.Add("Roofing") _
                    .Categories.Add("Roof").Components.Add("Membrane").Narratives
                Narratives.Add("Roof membrane is torn", "Repair", "Torn.", 3.25, 200)
                Narratives.Add("Gutters are clean", "", "Clean.", 0, 0)
                Using Host As New Form, List As New Global.DorraNex.Common.Controls.SmartList
                    Host.Controls.Add(List)
                    Host.Show()
                    List.Items = Narratives
                    GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                        .Invoke(List.DataGridView, New Object() {New DataGridViewCellEventArgs(1, 0)})
                End Using
                Dim Units As String = Path.Combine(Library.Directory.FullName, "Units.order")
                WriteItems(New CommercialDataSets.UnitsDataSet, Units, "Unit A", "Items")

                Using Data As New Global.DorraNex.Commercial.Printing.DataAssemblers.BuildingReportDataAssembler("Main Building", 1, New FileInfo(Units), 0)
                    Assert.AreEqual(1, Data.Narratives.Rows.Count)
                    Assert.AreEqual("Roof membrane is torn", Data.Narratives(0).NarrativeSummary)
                    Assert.AreEqual(650.0R, Data.Narratives(0).TotalCost)
                End Using
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' A new building (BuildingsCollection.Add sets its key and name, and saves it) is
        ''' selected, so the print options tick it and the Full Report, reading the buildings file
        ''' through BuildingsParser as ProcessBuildings does, prints it.
        ''' </summary>
        <Test()> Public Sub ANewBuildingIsSelectedForTheFullReport()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComBldg_" & Guid.NewGuid().ToString("N")))
            Try
                Dim Buildings As New FileInfo(Path.Combine(Temp.FullName, "Buildings.order"))
                WriteItems(New CommercialDataSets.BuildingsDataSet, Buildings.FullName, "North Block")
                Dim Rows As DataRowCollection = New Global.DorraNex.Commercial.DataParsers.BuildingsParser().LoadRows(Buildings)
                Assert.IsTrue(CType(Rows(0), CommercialDataSets.BuildingsDataSet.itemsRow).selected)
            Finally
                If Temp.Exists Then Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' On the Cost Estimates pages (DorraNex.Commercial.Printing BuildingEstimatesReport, laid out by its .resx) the
        ''' Units, Cost/Unit and Total Cost of a narrative stand on one line, side by side from left to
        ''' right, each under its heading; they were printed one above the other.
        ''' </summary>
        <Test()> Public Sub TheCostEstimateColumnsStandSideBySideUnderTheirHeadings()
            Using R As New Global.DorraNex.Commercial.Printing.Reports.BuildingEstimatesReport(Nothing, "Main Building", New Global.DorraNex.Commercial.Printing.DataSets.BuildingReportDataSet().Narratives)
                Dim Line As DataDynamics.ActiveReports.ControlCollection = R.Sections("NarrativeLineItem").Controls
                Dim Columns As String() = {"tbUnits", "tbCostPerUnit", "tbTotalCost"}, Headings As String() = {"tbUnitsHeading", "tbCostHeading", "tbTotalHeading"}
                For I As Integer = 0 To 2
                    Dim Column As DataDynamics.ActiveReports.ARControl = Line(Columns(I)), Heading As DataDynamics.ActiveReports.ARControl = R.Sections("UnitHeader").Controls(Headings(I))
                    Assert.AreEqual(Line(Columns(0)).Top, Column.Top, Columns(I))
                    If I > 0 Then Assert.LessOrEqual(Line(Columns(I - 1)).Left + Line(Columns(I - 1)).Width, Column.Left, Columns(I))
                    Assert.IsTrue(Heading.Left < Column.Left + Column.Width AndAlso Column.Left < Heading.Left + Heading.Width, Headings(I))
                Next
            End Using
        End Sub

        ''' <summary>In the print options only the cover pages are locked, so no section can be moved past them.</summary>
        <Test()> Public Sub OnlyTheCoverPagesAreLockedInTheSectionOrder()
            For Each Name As String In [Enum].GetNames(GetType(PrintOptions.PrintSectionTypeEnum))
                Assert.AreEqual(Name = "BinderCoverPage" OrElse Name = "ReportCoverPage", PrintOptions.GetLockedStatus(Name), Name)
            Next
        End Sub

        ''' <summary>
        ''' FastPrint builds the report on its print thread while the main thread runs the status
        ''' window's message loop, and BuildingNarrativesReport aligns each ticked narrative's text through
        ''' BriroZo.RichText, which that thread is the first to use: the text comes back within a time
        ''' limit (the print thread waited for ever on an X event). Run in an application domain of its own,
        ''' as in a FastPrint just started, with its own connection to the X server.
        ''' </summary>
        <Test()> Public Sub ANarrativeIsAlignedOnThePrintThreadWhileTheStatusWindowRuns()
            Const Narrative As String = "The roof membrane shows blisters over the north half of the roof and at both drains; the blistered areas should be cut out and patched."
            Dim Domain As AppDomain = AppDomain.CreateDomain("FastPrint", Nothing, AppDomain.CurrentDomain.SetupInformation)
            Dim FastPrint As FastPrintThreads = CType(Domain.CreateInstanceAndUnwrap(GetType(FastPrintThreads).Assembly.FullName, GetType(FastPrintThreads).FullName), FastPrintThreads)
            Dim Aligned As String = FastPrint.Align("{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0\fs20 " & Narrative & "\par}", 60000)
            Assert.IsNotNull(Aligned, "The print thread is still aligning the narrative.")
            StringAssert.Contains(Narrative, Aligned)
            AppDomain.Unload(Domain)
        End Sub

        ''' <summary>FastPrint's two threads: the status window's message loop, and the print thread.</summary>
        Public Class FastPrintThreads : Inherits MarshalByRefObject
            ''' <summary>Aligns RichText on the print thread; Nothing when that takes longer than TimeLimit (ms).</summary>
            Public Function Align(ByVal RichText As String, ByVal TimeLimit As Integer) As String
                Dim Aligned As String = Nothing
                Dim Main As New Threading.Thread(Sub()
                                                     Dim Status As Global.DorraNex.Commercial.Printing.Forms.StatusDialog = Global.DorraNex.Commercial.Printing.Globals.Status
                                                     Dim PrintThread As New Threading.Thread(Sub()
                                                                                                 Aligned = BriroZo.RichText.SimpleAlign(RichText, TXTextControl.HorizontalAlignment.Justify, True)
                                                                                                 Status.BeginInvoke(New MethodInvoker(AddressOf Status.Close))
                                                                                             End Sub)
                                                     PrintThread.IsBackground = True
                                                     AddHandler Status.Shown, Sub() PrintThread.Start()
                                                     Application.Run(Status)
                                                 End Sub)
                Main.IsBackground = True
                Main.SetApartmentState(Threading.ApartmentState.STA)
                Main.Start()
                Main.Join(TimeLimit)
                Return Aligned
            End Function
        End Class

        ''' <summary>One unit, one item at each level below it, two narratives (one selected); returns the units file.</summary>
        Private Shared Function WriteUnit(ByVal Temp As DirectoryInfo) As FileInfo
            Dim Dir As String = Temp.FullName
            WriteItems(New CommercialDataSets.UnitsDataSet, Path.Combine(Dir, "Units.order"), "Unit A")
            Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.DivisionsDataSet, Path.Combine(Dir, "Divisions.order"), "Exterior")
            Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.SectionsDataSet, Path.Combine(Dir, "Sections.order"), "Roofing")
            Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.CategoriesDataSet, Path.Combine(Dir, "Categories.order"), "Roof")
            Dir = Path.Combine(Dir, "001") : WriteItems(New CommercialDataSets.ComponentsDataSet, Path.Combine(Dir, "Components.order"), "Membrane")
            Dir = Path.Combine(Dir, "001")
            Dim Narratives As New CommercialDataSets.NarrativesDataSet
            With Narratives.Tables(0)
                .Rows.Add(NewNarrative(.NewRow, "001", "Roof membrane is torn", True, 250.0F, 4))
                .Rows.Add(NewNarrative(.NewRow, "002", "Gutters are clean", False, 10.0F, 1))
            End With
            Directory.CreateDirectory(Dir)
            Narratives.WriteXml(Path.Combine(Dir, "Narratives.order"))
            Return New FileInfo(Path.Combine(Temp.FullName, "Units.order"))
        End Function

        Private Shared Sub WriteItems(ByVal Items As DataSet, ByVal FileName As String, ByVal Name As String, Optional ByVal Key As String = "001")
            Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            Items.Tables(0).Rows.Add(Key, Name)
            Items.WriteXml(FileName)
        End Sub

        Private Shared Function NewNarrative(ByVal R As DataRow, ByVal Key As String, ByVal Summary As String, ByVal Selected As Boolean, ByVal CostPerUnit As Single, ByVal Units As Single) As DataRow
            R("Key") = Key
            R("summary") = Summary
            R("full_text") = Summary
            R("Selected") = Selected
            R("cost_per_unit") = CostPerUnit
            R("units") = Units
            Return R
        End Function

    End Class
End Namespace
