Imports System.IO
Imports NUnit.Framework
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports BriroZo.ActiveReports
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.ActiveReports.Documents
Imports BriroZo.ActiveReports.Exporters

Namespace Reporting
    ''' <summary>
    ''' The printing jobs (history, Residential and Commercial reports, FastPrint) run EnhancedReport subclasses, gather their pages in an
    ''' EnhancedDocument with a table of contents, and preview, print or export them.
    ''' </summary>
    <TestFixture()> Public Class EnhancedReportTests

        Private Shared Function PageText(ByVal P As Page) As String
            Return String.Join(" ", P.DrawItems.OfType(Of TextItem)().Select(Function(t) t.Text))
        End Function

        ''' <summary>An overlay whose page header holds one line of text.</summary>
        Private Class TextOverlay
            Inherits OverlayReport
            Public Sub New(ByVal Text As String)
                MyBase.New(Text)
                Dim Header As New PageHeader()
                Header.Height = 0.3!
                Dim tb As New DataDynamics.ActiveReports.TextBox()
                tb.Text = Text
                tb.Size = New SizeF(3, 0.2!)
                Header.Controls.Add(tb)
                Sections.Add(Header)
                Sections.Add(New Detail() With {.Height = 0})
                Sections.Add(New PageFooter() With {.Height = 0})
                Run()
            End Sub
            Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As EventArgs)
                MyBase.OnReportEnd(sender, e)
                RequiredHeight = 0.3!
            End Sub
        End Class

        ''' <summary>A report of one detail line per row of a table with a single "Item" column.</summary>
        Private Shared Function ListReport(ByVal Rows As Integer, ByVal FirstHeader As OverlayReport, ByVal Header As OverlayReport) As EnhancedReport
            Dim R As New EnhancedReport("Items", Header, Nothing, FirstHeader, Nothing)
            Dim Detail As New Detail() With {.Height = 0.25!}
            Dim tb As New DataDynamics.ActiveReports.TextBox() With {.DataField = "Item", .Width = 3, .Height = 0.2!}
            Detail.Controls.Add(tb)
            R.Sections.Add(New PageHeader())
            R.Sections.Add(Detail)
            R.Sections.Add(New PageFooter())
            Dim T As New DataTable()
            T.Columns.Add("Item", GetType(String))
            For i As Integer = 1 To Rows
                T.Rows.Add("Row " & i)
            Next
            R.DataSource = T
            Return R
        End Function

        <Test()> Public Sub RichTextReportRunsToPagesAndExportsAPdf()
            Dim R As New RichTextReport("Scope", "Scope of the Inspection", "{\rtf1 The roof is sound.\par The gutters leak.}")
            R.Run(True)
            Dim D As New EnhancedDocument("Report")
            D.AppendDocument(R.Document)
            Dim Text As String = PageText(D.Pages(0))
            StringAssert.Contains("Scope of the Inspection", Text)
            StringAssert.Contains("The gutters leak.", Text)
            Assert.AreEqual("Scope", D.Bookmarks(0).Label)

            Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
            Try
                PDFExporter.Export(D, FileName)
                Using Pdf = PdfSharp.Pdf.IO.PdfReader.Open(FileName, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                    Assert.AreEqual(D.Pages.Count, Pdf.PageCount)
                End Using
            Finally
                File.Delete(FileName)
            End Try
        End Sub

        ''' <summary>Printing goes through System.Drawing.Printing; the printer queue (CUPS, see .ci/run) writes it to a file.</summary>
        <Test()> Public Sub DocumentPrintsToAFile()
            Dim R As EnhancedReport = ListReport(3, Nothing, Nothing)
            R.Run(True)
            Dim D As New EnhancedDocument("Report")
            D.AppendDocument(R.Document)
            Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ps")
            Try
                D.Printer.PrintToFile = True
                D.Printer.PrintFileName = FileName
                Assert.IsTrue(D.Print(False, False))
                StringAssert.StartsWith("%!PS", File.ReadAllText(FileName))
            Finally
                File.Delete(FileName)
            End Try
        End Sub

        <Test()> Public Sub FirstPageOverlayOnlyOnPageOneAndTheHeaderOverlayAfter()
            Dim R As EnhancedReport = ListReport(120, New TextOverlay("First page band"), New TextOverlay("Every page band"))
            R.Run(True)
            Assert.Greater(R.Document.Pages.Count, 1)
            StringAssert.Contains("First page band", PageText(R.Document.Pages(0)))
            StringAssert.DoesNotContain("Every page band", PageText(R.Document.Pages(0)))
            StringAssert.Contains("Row 1 ", PageText(R.Document.Pages(0)) & " ")
            StringAssert.Contains("Every page band", PageText(R.Document.Pages(1)))
            ' The page header keeps the height the overlay needs on every page.
            Assert.AreEqual(0.3!, R.PageHeaderSection.Height)
        End Sub

        <Test()> Public Sub TOCListsNestedBookmarksWithTheirPageNumbers()
            Dim R As EnhancedReport = ListReport(120, Nothing, Nothing)
            R.Run(True)
            R.Document.Pages(1).AddBookmark("Items\Second page", 0.5!)
            Dim TOC As New TOCReport()
            TOC.TOCItems.AddDocumentBookmarks(R.Document, 2)
            Dim Nested As DataSets.TOCItemsDataSet.TOCItemsRow = TOC.TOCItems.Select("BookmarkLabel = 'Items\Second page'")(0)
            Assert.AreEqual(1, Nested.IndentLevel)
            Assert.AreEqual("Second page", Nested.TOCItemText)
            Assert.AreEqual(4, Nested.PageNumber)

            TOC.Run(True)
            Dim Text As String = PageText(TOC.Document.Pages(0))
            StringAssert.Contains("Second page", Text)
            StringAssert.Contains(".4", Text)
            ' The dotted leader is cut at its box, so it runs from the entry's text to its page number.
            Assert.IsTrue(TOC.Document.Pages(0).DrawItems.OfType(Of TextItem)().All(Function(T) T.Width <= T.Bounds.Width + 0.02!))
        End Sub

        <Test()> Public Sub BookmarkOffsetsFollowOffsetBookmarksBy()
            Dim R As EnhancedReport = ListReport(3, Nothing, Nothing)
            Assert.Throws(Of Exception)(Sub() R.OffsetBookmarksBy = 0.5!)
            R.DefaultBookmark = "  "
            R.Run(True)
            ' A blank default bookmark falls back to the report name, and the default setting
            ' moves every bookmark to the top of its page.
            Assert.AreEqual("Items", R.Document.Bookmarks(0).Label)
            Assert.AreEqual(0.0!, R.Document.Bookmarks(0).Offset)
        End Sub

        <Test()> Public Sub ANegativeOffsetMovesBookmarksUp()
            Dim Offsets As New List(Of Single)
            For Each By As Single In {0, -0.1!}
                Dim R As EnhancedReport = ListReport(1, Nothing, Nothing)
                R.OffsetBookmarksBy = By
                Dim Detail As Section = R.FindSection(SectionType.Detail)
                AddHandler Detail.Format, Sub() Detail.AddBookmark("Row")
                R.Run(True)
                Offsets.Add(R.Document.Bookmarks.First(Function(B) B.Label = "Row").Offset)
            Next
            Assert.AreEqual(Offsets(0) - 0.1!, Offsets(1), 0.0001)
        End Sub

        <Test()> Public Sub APageHeaderControlIsPlacedWhenTheReportHasNoReportHeader()
            Dim R As EnhancedReport = ListReport(1, Nothing, Nothing)
            Dim tb As New DataDynamics.ActiveReports.TextBox() With {.Top = 0.1!, .Width = 1, .Height = 0.2!}
            R.PageHeaderSection.Controls.Add(tb)
            Assert.AreEqual(R.PageSettings.Margins.Top + 0.1!, R.GetRectOnPage(tb).Top, 0.0001)
        End Sub

        <Test()> Public Sub APageFooterControlOnALandscapeReportIsPlacedFromTheShortPaperSide()
            Dim R As EnhancedReport = ListReport(1, Nothing, Nothing)
            R.PageSettings.Orientation = PageOrientation.Landscape
            R.PageFooterSection.Height = 0.75!
            Dim tb As New DataDynamics.ActiveReports.TextBox() With {.Top = 0.1!, .Width = 1, .Height = 0.2!}
            R.PageFooterSection.Controls.Add(tb)
            ' 8.5 x 11 paper in landscape is 8.5 high: 8.5 - bottom margin 0 - footer 0.75 + 0.1.
            Assert.AreEqual(7.85!, R.GetRectOnPage(tb).Top, 0.0001)
        End Sub

        <Test()> Public Sub StackControlsSkipsHiddenControlsAndAddsPadding()
            Dim R As New EnhancedReport("Stack")
            Dim Detail As New Detail()
            Dim A As New DataDynamics.ActiveReports.TextBox() With {.Name = "A", .Height = 0.5!}
            Dim Hidden As New DataDynamics.ActiveReports.TextBox() With {.Name = "Hidden", .Height = 1, .Visible = False}
            Dim B As New DataDynamics.ActiveReports.TextBox() With {.Name = "B", .Height = 0.25!}
            Detail.Controls.AddRange(New ARControl() {A, Hidden, B})
            Dim Bottom As Single = R.StackControls(0, EnhancedReport.StackInfo(A, 0.1!), EnhancedReport.StackInfo(Hidden, 0.1!), EnhancedReport.StackInfo(B, 0, 0.2!))
            Assert.AreEqual(0.1!, A.Top, 0.0001)
            Assert.AreEqual(0.6!, B.Top, 0.0001)
            Assert.AreEqual(1.05!, Bottom, 0.0001)
            ' The trailing padding is held by an added spacer below B.
            Assert.IsNotNull(Detail.Controls("B_FauxSpacer"))
        End Sub

    End Class
End Namespace
