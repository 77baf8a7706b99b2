Imports BriroZo.ActiveReports.Documents
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Residential.Printing.Overlays

Namespace ReportAssemblers
    ''' <summary>
    ''' A report assembled from section reports. ProcessReportSections runs each section into
    ''' PreTOCMembersDocument (pages ahead of the table of contents, not numbered) or
    ''' TOCMemberDocument (the pages the table of contents lists). AssembleReport then builds the
    ''' table of contents when HasTOC is set, numbers the pages from it on, puts the pre-TOC pages in
    ''' front and, in demo mode, stamps every page with the sample notice.
    ''' </summary>
    Public MustInherit Class ReportDocument
        Inherits EnhancedDocument

        ''' <summary>Set before AssembleReport: every page then carries the sample stamp.</summary>
        Protected Property DemoMode As Boolean
        ''' <summary>Set by ProcessReportSections when a table of contents is wanted.</summary>
        Protected Property HasTOC As Boolean

        Protected ReadOnly PreTOCMembersDocument As New EnhancedDocument()
        Protected ReadOnly TOCMemberDocument As New EnhancedDocument()

        ''' <summary>Images the section reports loaded; disposed with this document.</summary>
        Private ReadOnly ReportImages As New List(Of Image)

        Protected MustOverride Sub ProcessReportSections()

        Protected Overridable Function GetTOCTitle() As String
            Return "Table of Contents"
        End Function

        Protected Overridable Function GetTocHeaderOverlay() As OverlayReport
            Return Nothing
        End Function

        Protected Overridable Function GetTocFooterOverlay() As OverlayReport
            Return Nothing
        End Function

        ''' <summary>Runs when the numbered pages (table of contents and its members) are in Pages.</summary>
        Protected Overridable Sub ApplyPageNumbers()
        End Sub

        Protected Sub AssembleReport()
            ProcessReportSections()

            If HasTOC Then AddTableOfContents()
            Pages.AddRange(TOCMemberDocument.Pages)

            ApplyPageNumbers()

            Pages.InsertRange(0, PreTOCMembersDocument.Pages)

            If DemoMode Then OverlayHelper.StampSampleMessage(Me)
        End Sub

        ''' <summary>Runs Report and adds its pages, with their bookmarks, to Document.</summary>
        Protected Sub ExecAndAddReport(ByVal Document As EnhancedDocument, ByVal Report As EnhancedReport)
            Report.Run(True)
            ReportImages.AddRange(Report.ImagesCollection)
            Document.AppendDocument(Report.Document)
            Report.Dispose()
        End Sub

        ''' <summary>
        ''' The table of contents is run once to learn its length, then again with the members'
        ''' bookmarks moved past its own pages: with a two-page table, the first member page is 3.
        ''' </summary>
        Private Sub AddTableOfContents()
            Dim TOC As New TOCReport(GetTOCTitle(), GetTocHeaderOverlay(), GetTocFooterOverlay())
            TOC.TOCItems.SetTOCItemsRow(1, 0, TOC.Name)
            TOC.TOCItems.AddDocumentBookmarks(TOCMemberDocument, 1)
            TOC.Run(True)
            Dim TOCPageCount As Integer = TOC.Document.Pages.Count

            TOC.TOCItems.Clear()
            TOC.TOCItems.SetTOCItemsRow(1, 0, TOC.Name)
            TOC.TOCItems.AddDocumentBookmarks(TOCMemberDocument, TOCPageCount)
            ExecAndAddReport(Me, TOC)
        End Sub

        ''' <summary>
        ''' Writes "Page n of Total" on each page in Pages where Footer's stamp template sits, from
        ''' StartPageNo on; returns the number after the last one written.
        ''' </summary>
        Protected Function StampPageNos(ByVal Footer As OverlayReport, ByVal TotalPages As Integer, ByVal StartPageNo As Integer) As Integer
            Dim Template As DataDynamics.ActiveReports.TextBox = Footer.DefaultStampTemplate
            Dim Place As RectangleF = Footer.GetRectOnPage(Template)
            Dim PageNo As Integer = StartPageNo
            For Each P As DataDynamics.ActiveReports.Document.Page In Pages
                P.Font = Template.Font
                P.TextAlignment = Template.Alignment
                P.ForeColor = Color.Black
                P.DrawText(String.Format("Page {0} of {1}", PageNo, TotalPages), Place.Left, Place.Top, Place.Width, Place.Height)
                PageNo += 1
            Next
            Return PageNo
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            MyBase.Dispose(disposing)
            If Not disposing Then Return
            PreTOCMembersDocument.Dispose()
            TOCMemberDocument.Dispose()
            For Each Img As Image In ReportImages
                Img.Dispose()
            Next
        End Sub
    End Class
End Namespace
