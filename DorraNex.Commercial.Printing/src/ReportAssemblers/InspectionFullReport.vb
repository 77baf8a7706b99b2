' Builds a complete inspection report as a single document, entirely inside the constructor.
' Buildings, user forms and contracts are first rendered into their own holding documents. The
' selected print sections are then walked in order and routed into the unnumbered front pages, the
' before-TOC document or the after-TOC document, and the holding documents' pages are moved in
' where their section appears. When a table of contents section is selected, the TOC is built from
' those documents' bookmarks. The pieces are then concatenated, page-numbered through
' OverlayHelper and, in demo mode, stamped. Images from every sub-report are kept until this
' document is disposed.
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Printing
Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.DataParsers
Imports DorraNex.Commercial.DataSets
Imports DorraNex.Commercial.Printing.Objects
Imports DorraNex.Commercial.Printing.DataSets
Imports DorraNex.Commercial.Printing.DataAssemblers
Imports DorraNex.Commercial.Printing.Overlays
Imports DorraNex.Commercial.Printing.Reports
Imports DorraNex.Commercial.Printing.Objects.PrintOptions
Imports BriroZo.ActiveReports
Imports BriroZo.ActiveReports.Documents
Imports BriroZo.ActiveReports.Reports
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace ReportAssemblers

Public Class InspectionFullReport : Inherits EnhancedDocument
   Public ReadOnly Inspection As Inspection
   Public ReadOnly PrintOptions As PrintOptions
   Public ReadOnly PrintFormats As PrintFormats

   Public ReadOnly CompanyInfoHeader As CompanyInfoHeader
   Public ReadOnly CommonHeader As CommonHeader
   Public ReadOnly CommonFooter As CommonFooter

   '---- Total Data summed from each building and forms...
   Public ReportTotals As New BuildingReportDataSet

   '---- Separate documents for each section of the report to allow for the Table of Contents ----'
   Private BuildingsDocument As New EnhancedDocument(), FormsDocument As New EnhancedDocument(), ContractsDocument As New EnhancedDocument(), _
           PreNonTOCDocument As New EnhancedDocument(), PreTOCDocument As New EnhancedDocument(), TOCDocument As New EnhancedDocument(), PostTOCDocument As New EnhancedDocument(), PostNonTOCDocument As New EnhancedDocument()
   ''' <summary>
   ''' Sections listed before the TableOfContents section land in PreTOCDocument. Once that section
   ''' is reached, every later section goes to PostTOCDocument.
   ''' </summary>
   Private ActiveTOCDocument As EnhancedDocument = PreTOCDocument
   ''' <summary>
   ''' Set only when a TableOfContents section is selected. Without it ProcessTOC is skipped and
   ''' TOCDocument stays empty.
   ''' </summary>
   Private HasTOC As Boolean = False

   '---- Keep Track of Rendered Report Images to make sure they are disposed properly ----'
   Private MainImagesCollection As New Collection()


   '---- Overridables ----'
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      MyBase.Dispose(disposing)

      If disposing Then
         BuildingsDocument.Dispose()
         FormsDocument.Dispose()
         ContractsDocument.Dispose()
         PreNonTOCDocument.Dispose()
         PreTOCDocument.Dispose()
         TOCDocument.Dispose()
         PostTOCDocument.Dispose()
         PostNonTOCDocument.Dispose()

         '---- Dispose of all main render images ----'
         For Each Image As Image In MainImagesCollection
            ' These are disposed here rather than with each sub-report, because ExecAndAddReport
            ' disposes every sub-report as soon as its pages are appended.
            Image.Dispose()
         Next
      End If
   End Sub

   '---- Overloaded Constructor for Convenience ----'
   Sub New(ByVal Inspection As Inspection)
      Me.New(Inspection, Nothing, Nothing)
   End Sub

   Sub New(ByVal Inspection As Inspection, ByVal PrintOptions As PrintOptions, ByVal PrintFormats As PrintFormats)
      ' Inspection must not be Nothing, because its Name is read for the base document before
      ' anything else runs.
      MyBase.New(Inspection.Name)

      '---- Default to all print options if none specified ----'
      If PrintOptions Is Nothing Then PrintOptions = New PrintOptions(Inspection)
      If PrintFormats Is Nothing Then PrintFormats = New PrintFormats

      '---- Set all member variables -----'
      Me.Inspection = Inspection
      Me.PrintOptions = PrintOptions
      Me.PrintFormats = PrintFormats

      '---- Initialize Common OverlayReports ----'
      CompanyInfoHeader = New CompanyInfoHeader
      CommonHeader = New CommonHeader(Inspection)
      CommonFooter = New CommonFooter()

      ' This runs last because every assembly step reads the options and the shared header and
      ' footer overlays set just above.
      ExecuteReport()
   End Sub

   '---- Private Members ----'
   Private Sub ExecuteReport()
      ' Buildings, forms and contracts must be rendered first. ProcessMainDocuments only moves
      ' their finished pages into place, and its estimates and addendum picture sections read the
      ' ReportTotals that ProcessBuildings fills.
      ProcessBuildings()
      ProcessForms()
      ProcessContracts()
      ProcessMainDocuments()

      ' The TOC needs the pre-TOC and post-TOC documents to be complete, so that their bookmarks
      ' and page counts are final.
      If HasTOC Then ProcessTOC()

      '---- Append Main Document Pages to end of the final document ----'
      With Pages
         'Pre-TOC pages are not included in the page count or the page total, so they are inserted later (see code just below).
         .AddRange(PreTOCDocument.Pages)

         .AddRange(TOCDocument.Pages)
         .AddRange(PostTOCDocument.Pages)
      End With

      ' Numbering happens before the binder cover pages are inserted, so those pages get no number
      ' and are left out of the total. For example, 2 cover pages and 10 others give "Page 1 of
      ' 10" through "Page 10 of 10" in a 12-page result.
      OverlayHelper.StampPageNos(CommonFooter, Me, Pages.Count)

      ' This also runs before the insert below, so the unnumbered front pages never receive the
      ' sample stamp.
      If DorraNex.Common.Globals.AppInfo.DemoMode Then OverlayHelper.StampSampleMessage(Me)

      '---- Put "Pre-TOC" pages (Generally non-numbered) at the beginning of the report as they should not be included in the total count ----'
      With Pages
         .InsertRange(0, PreNonTOCDocument.Pages)
      End With
   End Sub

   Private Sub ProcessBuildings()
      '---- Outer loop is mostly for purposes of building labeling ----'
      Dim Parser As New BuildingsParser
      ' Only selected buildings are counted, so numbering has no gaps. If the first and third
      ' buildings are selected, they become 1 and 2.
      Dim BuildingNo As Integer = 0
      ' This value is handed from one building's assembler to the next, so figure set IDs continue
      ' across the whole report instead of restarting for each building.
      Dim LastFigureSetIDInReport As Integer = 0
      For Each B As BuildingsDataSet.itemsRow In Parser.LoadRows(Inspection.Buildings.DataFile)
         If B.selected Then
            BuildingNo += 1

            '---- Populate a data assembler object that will be able to provide its own rows ----'
            Dim ChildOrderFile As System.IO.FileInfo = Parser.GetChildOrderFile(B.key)
            Dim DataAssembler As New BuildingReportDataAssembler(B, BuildingNo, ChildOrderFile, LastFigureSetIDInReport) 'Pass in the LastFigureSetID to start from
            LastFigureSetIDInReport = DataAssembler.LastAddedFigureSetID

            If PrintOptions.BuildingGeneralInfoOptions.Print Then
               Status.Set("Assembling Report...", String.Format("Creating general information report for {0}...", B.name))
               ExecAndAddReport(New BuildingInformationPage(PrintOptions, CommonHeader, CommonFooter, Inspection, B), BuildingsDocument)
            End If

            ' The narratives report is added for every selected building, whereas the information
            ' and estimates pages depend on print options.
            Status.Set("Assembling Report...", String.Format("Creating narratives report for {0}...", B.name))

            '---- Create New Building Report ----'
            ExecAndAddReport(New BuildingNarrativesReport(PrintOptions, CommonHeader, CommonFooter, B.name, DataAssembler.Narratives), BuildingsDocument)

            '---- Add this buildings estimates pages and data ----'
            If PrintOptions.BuildingExpenseSummaryOptions.Print Then
               Status.Set("Assembling Report...", String.Format("Creating estimates report for {0}...", B.name))

               ExecAndAddReport(New BuildingEstimatesReport(PrintOptions, CommonHeader, CommonFooter, B.name, DataAssembler.Narratives), BuildingsDocument)
            End If

            '---- Since we are appending thousands of pics in memory here, be sure to dispose resources on data assembler when done ---- 
            ReportTotals.Merge(DataAssembler)
            DataAssembler.Dispose()
         End If
      Next

      ' The section bookmark is added only when at least one page was rendered, so an empty
      ' section adds no TOC entry.
      If Me.BuildingsDocument.Pages.Count > 0 Then
         Me.BuildingsDocument.Pages(0).AddBookmark("Buildings", 0)
      End If
   End Sub

   Private Sub ProcessForms()
      ' Forms are taken from the inspection held by PrintOptions, and only those marked Selected
      ' are rendered.
      For Each F As UserForm In PrintOptions.Inspection.Forms
         If F.Selected Then
            Status.Set("Assembling Report...", String.Format("Creating Form '{0}'...", F.Name))

            Dim BookmarkText As String = String.Format("Form: {0}", F.Name)

            ' No header overlay is passed, so form pages carry the common footer but not the
            ' common header.
            Dim Report As EnhancedReport = New RichTextReport(BookmarkText, Nothing, _
              CommonFooter, F.Name, F.Content)

            ' This shares the "Forms" prefix with the section bookmark added after the loop.
            Report.DefaultBookmark = String.Format("Forms\{0}", F.Name)

            ExecAndAddReport(Report, FormsDocument)
         End If
      Next

      If Me.FormsDocument.Pages.Count > 0 Then
         Me.FormsDocument.Pages(0).AddBookmark("Forms", 0)
      End If
   End Sub

   Private Sub ProcessContracts()
      For Each I As Contract In Inspection.Contracts
         If I.Selected Then
            Status.Set("Assembling Report...", String.Format("Creating Contract '{0}'...", I.Name))

            ' Contracts get the company info header, and no common header or footer is passed.
            Dim Report As EnhancedReport = New ContractReport(CompanyInfoHeader, I, False)
            ExecAndAddReport(Report, ContractsDocument)
         End If
      Next

      If Me.ContractsDocument.Pages.Count > 0 Then
         Me.ContractsDocument.Pages(0).AddBookmark("Contracts", 0)
      End If
   End Sub

   '---- Process all print sections in order as listed ----'
   Private Sub ProcessMainDocuments()
      ' The order of PrintSections sets the page order inside each target document, since each
      ' selected section appends to its end.
      For Each CurrentSection As PrintOptionsDataSet.PrintSectionsRow In PrintOptions.PrintSections
         If CurrentSection.Selected Then
            Dim CurrentSectionType As PrintSectionTypeEnum = GetPrintSectionTypeFromName(CurrentSection.ItemTypeName)

            Select Case CurrentSectionType
               Case PrintSectionTypeEnum.TableOfContents
                  ' No pages are produced here. Only later sections are redirected, which is what
                  ' lets ExecuteReport place the TOC between the two documents.
                  ActiveTOCDocument = PostTOCDocument
                  HasTOC = True

               Case PrintSectionTypeEnum.Buildings
                  ' These are pages rendered earlier. Whether they land before or after the TOC
                  ' depends on where this section sits relative to the TableOfContents section.
                  ActiveTOCDocument.Pages.AddRange(BuildingsDocument.Pages)

               Case PrintSectionTypeEnum.UserForms
                  ActiveTOCDocument.Pages.AddRange(FormsDocument.Pages)

               Case PrintSectionTypeEnum.Contracts
                  ActiveTOCDocument.Pages.AddRange(ContractsDocument.Pages)

               Case PrintSectionTypeEnum.BinderCoverPage
                  Status.Set("Assembling Report...", "Creating Binder Cover Page...")
                  ' The binder cover always goes to the unnumbered front pages, whatever the TOC
                  ' position, so it is neither numbered nor listed in the TOC.
                  ExecAndAddReport(New CoverPage(CompanyInfoHeader, CommonFooter, Inspection, CoverPage.CoverPageTypeEnum.BinderCoverPage), PreNonTOCDocument)

               Case PrintSectionTypeEnum.ReportCoverPage
                  Status.Set("Assembling Report...", "Creating Report Cover Page...")
                  ExecAndAddReport(New CoverPage(CompanyInfoHeader, CommonFooter, Inspection, CoverPage.CoverPageTypeEnum.ReportCoverPage), ActiveTOCDocument)

               Case PrintSectionTypeEnum.GeneralInformation
                  Status.Set("Assembling Report...", "Creating General Information Page...")
                  ExecAndAddReport(New GeneralInformationPage(CommonHeader, CommonFooter, Inspection), ActiveTOCDocument)

               Case PrintSectionTypeEnum.ExecutiveSummary
                  Status.Set("Assembling Report...", "Creating Executive Summary...")
                  Dim ES As New ExecutiveSummaryReport(PrintOptions, CommonHeader, CommonFooter, Inspection)
                  ES.FirstPageHeaderOverlay = CompanyInfoHeader

                  ExecAndAddReport(ES, ActiveTOCDocument)

               Case PrintSectionTypeEnum.Scope
                  Status.Set("Assembling Report...", "Creating Scope...")
                  ExecAndAddReport(New RichTextReport("Scope of the PCA", CommonHeader, CommonFooter, Inspection.Scope), ActiveTOCDocument)

               Case PrintSectionTypeEnum.SummaryOfEstimates
                  Status.Set("Assembling Report...", "Creating Summary of Estimates...")
                  ' This uses estimates merged from every selected building, which is why
                  ' ProcessBuildings must run first.
                  ExecAndAddReport(New SiteEstimatesReport(CommonHeader, CommonFooter, ReportTotals.EstimatesByUnit), ActiveTOCDocument)

               Case PrintSectionTypeEnum.AddendumPictures
                  Dim Report = New NarrativePicturesReport(PrintOptions, CommonHeader, CommonFooter, NarrativePicturesReport.ReportTypeEnum.Addendum)
                  With Report
                     .DataSource = ReportTotals.NarrativePictures
                     .PicturesPerRow = PrintOptions.AddendumPicturesOptions.ImagesPerRow
                     .PictureSpacing = 0.15
                     .ShowCaptions = PrintOptions.AddendumPicturesOptions.PrintCaptions
                  End With

                  ExecAndAddReport(Report, ActiveTOCDocument)

               Case PrintSectionTypeEnum.Conclusion
                  Status.Set("Assembling Report...", "Creating Conclusion...")
                  ExecAndAddReport(New RichTextReport("Conclusion", CommonHeader, CommonFooter, Inspection.Conclusion), ActiveTOCDocument)

               Case Else
                  Status.Set("Assembling Report...", String.Format("Creating {0}...", CurrentSection.DisplayName))
                  ' Any section type not handled above still produces pages: a TestReport titled
                  ' with the section's display name.
                  ExecAndAddReport(New TestReport(CurrentSection.DisplayName), ActiveTOCDocument)
            End Select
         End If
      Next
   End Sub

   'TOC will not function if you move or change the order that the documents are added! All TOC pages
   'MUST come in between the pre-toc and post-toc pages.
   Private Sub ProcessTOC()
      ' The TOC's own length shifts the page numbers of everything after it, so the TOC is
      ' rendered once to measure it and then rebuilt with offsets.
      Dim PreTOCCount As Integer = PreTOCDocument.Pages.Count
      Dim PostTOCCount As Integer = PostTOCDocument.Pages.Count

      '---- Add pages and get TOC count ----'
      Dim TOC As New TOCReport(CommonHeader, CommonFooter)
      With TOC
         With .TOCItems
            .AddDocumentBookmarks(PreTOCDocument)
            ' The first pass only needs a realistic rendered length. Its page numbers are thrown
            ' away by Clear below.
            .SetTOCItemsRow(PreTOCCount, 0, "TOC")
            .AddDocumentBookmarks(PostTOCDocument)
         End With

         .Run(InitializeReport:=True)

         '---- Get TOC page count and initialize ----'
         Dim TOCName As String = .Name
         ' For example, with 3 pre-TOC pages and a TOC that renders to 2 pages, the TOC row points
         ' at page 4 and post-TOC bookmarks are offset by 5.
         Dim TOCCount As Integer = .Document.Pages.Count

         '---- Redraw TOC with correct report page numbers ----'
         With .TOCItems
            .Clear()
            .AddDocumentBookmarks(PreTOCDocument)
            .SetTOCItemsRow(PreTOCCount + 1, 0, TOCName)
            ' These offsets assume the final run gives the same number of TOC pages as the
            ' measuring run.
            .AddDocumentBookmarks(PostTOCDocument, PreTOCCount + TOCCount)
         End With

         ' ExecAndAddReport runs the report again, so the rebuilt items are what gets rendered
         ' into TOCDocument.
         ExecAndAddReport(TOC, TOCDocument)
      End With
   End Sub

   ''' <summary>
   ''' Every section goes through here: the report is run, its images are kept for later disposal,
   ''' its pages are appended to the target, and then the report is disposed. The append must come
   ''' before the dispose.
   ''' </summary>
   Private Sub ExecAndAddReport(ByVal R As EnhancedReport, ByVal EnhancedDocument As EnhancedDocument)

      With R
         .Run(InitializeReport:=True)

         For Each Image As Image In .ImagesCollection
            MainImagesCollection.Add(Image)
         Next

         EnhancedDocument.AppendDocument(.Document)
         .Dispose()
      End With
   End Sub
End Class

End Namespace
