Imports System.IO
Imports System.Data.SqlClient
Imports NUnit.Framework
Imports DataDynamics.ActiveReports.Document
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.Printing.Enums
Imports DorraNex.Residential.Printing.Options
Imports DorraNex.Residential.Printing.Overlays
Imports DorraNex.Residential.Printing.ReportAssemblers

Namespace ResidentialPrinting
    ''' <summary>
    ''' Printing an inspection's full report and summary through the print options and the
    ''' report assembly, against the SQL Server stand-in with DorraNex.Residential.DAL's IVR5 schema. No licence is
    ''' stored, so the program runs in demo mode and stamps its pages.
    ''' </summary>
    <TestFixture()> Public Class FullReportTests

        Private Conn As String
        Private InspectionID As Integer

        ''' <summary>Options holding no licence, as on a machine never activated.</summary>
        Private Class UnlicensedOptions
            Inherits DorraNex.Common.Options.ProgramOptionsBase
            Private Sub New(ByVal OptionsFile As FileInfo)
                MyBase.New(OptionsFile)
            End Sub
            ''' <summary>Only when the program's options were not loaded yet by another test.</summary>
            Public Shared Sub Use()
                If s_SingleInstance Is Nothing Then
                    s_SingleInstance = New UnlicensedOptions(New FileInfo(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".options")))
                End If
            End Sub
        End Class

        Private Function Insert(ByVal SQL As String, ByVal ParamArray NamesAndValues() As Object) As Integer
            Using Connection As New SqlConnection(Conn), Command As New SqlCommand(SQL & "; SELECT CAST(SCOPE_IDENTITY() AS int)", Connection)
                For i As Integer = 0 To NamesAndValues.Length - 1 Step 2
                    Command.Parameters.AddWithValue(CStr(NamesAndValues(i)), NamesAndValues(i + 1))
                Next
                Connection.Open()
                Return CInt(Command.ExecuteScalar())
            End Using
        End Function

        ''' <summary>An inspection with one section, two selected narratives (one with a picture) and an unselected one.</summary>
        <OneTimeSetUp()> Public Sub MakeInspection()
            Conn = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            Dim C As String = Conn
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = C
            UnlicensedOptions.Use()
            DorraNex.Residential.Printing.Globals.InitializePrinting()

            Dim LibraryID As Integer = Insert("INSERT INTO [Libraries] ([Name]) VALUES (@Name)", "@Name", "Print " & Guid.NewGuid().ToString("N"))
            InspectionID = Insert("INSERT INTO [Inspections] ([Name], [Library_ID]) VALUES (@Name, @L)", "@Name", "Print " & Guid.NewGuid().ToString("N"), "@L", LibraryID)
            Dim SectionID As Integer = Insert("INSERT INTO [InspectionSections] ([Parent_ID], [Name], [Sort]) VALUES (@P, 'Roof', 1)", "@P", InspectionID)
            Dim CategoryID As Integer = Insert("INSERT INTO [InspectionCategories] ([Parent_ID], [Name], [Sort]) VALUES (@P, 'Flashing', 1)", "@P", SectionID)
            Dim ComponentID As Integer = Insert("INSERT INTO [InspectionComponents] ([Parent_ID], [Name], [Sort]) VALUES (@P, 'Chimney', 1)", "@P", CategoryID)
            Const NarrativeSQL As String = "INSERT INTO [InspectionNarratives] ([Parent_ID], [Summary], [Sort], [FullText], [NarrativeType], [Selected]) VALUES (@P, @Summary, @Sort, @Text, @Type, @Selected)"
            Dim Defect As Integer = Insert(NarrativeSQL, "@P", ComponentID, "@Summary", "Loose flashing", "@Sort", 1, "@Text", Rtf("The chimney flashing is loose."), "@Type", "Defective", "@Selected", True)
            Insert(NarrativeSQL, "@P", ComponentID, "@Summary", "Brick chimney", "@Sort", 2, "@Text", Rtf("The chimney is built of brick."), "@Type", "Informational", "@Selected", True)
            Insert(NarrativeSQL, "@P", ComponentID, "@Summary", "Not chosen", "@Sort", 3, "@Text", Rtf("This narrative was not chosen."), "@Type", "Defective", "@Selected", False)
            Using Bmp As New Bitmap(20, 20), Stream As New MemoryStream()
                Bmp.Save(Stream, Imaging.ImageFormat.Png)
                Insert("INSERT INTO [InspectionNarrativePictures] ([Parent_ID], [Caption], [Sort], [OriginalImageData], [CompositeThumbnailData]) VALUES (@P, 'Gap at the flashing', 1, @Img, @Img)", _
                       "@P", Defect, "@Img", Stream.ToArray())
            End Using
        End Sub

        ''' <summary>Narrative text as the narrative editor stores it under Mono (Lf line ends).</summary>
        Private Shared Function Rtf(ByVal Text As String) As String
            Return "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil\fcharset0 Arial;}}" & vbLf & "\viewkind4\uc1\pard\f0\fs20 " & Text & "\par" & vbLf & "}"
        End Function

        Private Function LoadInspection() As InspectionAccess.InspectionsRow
            Dim Inspections As New InspectionAccess.InspectionsCollection(True)
            Return CType(Inspections.DataTable.Select("ID = " & InspectionID)(0), InspectionAccess.InspectionsRow)
        End Function

        ''' <summary>Selects the sections of these types, in this order, as the print options dialog does.</summary>
        Private Shared Sub SelectSections(ByVal Options As PrintOptions, ByVal ParamArray Types() As PrintSectionTypeEnum)
            For Each Row As DorraNex.Common.Printing.DAL.PrintItemsRow In Options.PrintItems.Rows
                Row.Selected = False
            Next
            For Each T As PrintSectionTypeEnum In Types
                For Each Row As DorraNex.Common.Printing.DAL.PrintItemsRow In Options.PrintItems.Rows
                    If Row.PrintSection.Type = T Then Row.Selected = True
                Next
            Next
        End Sub

        Private Shared Function PageText(ByVal P As Page) As String
            Return String.Join(" ", P.DrawItems.OfType(Of TextItem)().Select(Function(t) t.Text))
        End Function

        ''' <summary>Contents, cover, narratives and addendum pictures, numbered, listed, stamped, and exported to PDF.</summary>
        <Test()> Public Sub FullReportPrintsTheChosenSections()
            Dim Options As New PrintOptions(LoadInspection())
            SelectSections(Options, PrintSectionTypeEnum.ReportCoverPage, PrintSectionTypeEnum.TableOfContents, PrintSectionTypeEnum.Narratives, PrintSectionTypeEnum.AddendumPictures)
            Using Report As New FullReport(Options)
                Dim Texts As String() = Report.Pages.Cast(Of Page)().Select(AddressOf PageText).ToArray()
                Dim All As String = String.Join(" ", Texts)
                StringAssert.Contains("The chimney flashing is loose.", All)
                StringAssert.Contains("The chimney is built of brick.", All)
                StringAssert.DoesNotContain("This narrative was not chosen.", All)
                ' Each narrative prints as its text, in the size of its line number; page titles print below the page header.
                Dim Items As List(Of TextItem) = Report.Pages.Cast(Of Page)().SelectMany(Function(P) P.DrawItems.OfType(Of TextItem)()).ToList()
                Assert.AreEqual(Items.First(Function(T) T.Text = "1.1.1").Font.Size, Items.First(Function(T) T.Text = "The chimney flashing is loose.").Font.Size)
                Assert.GreaterOrEqual(Items.First(Function(T) T.Text = Options.TOCOptions.Title).Bounds.Top, Report.CommonHeader.Document.Pages(0).DrawItems.Max(Function(I) I.Bounds.Bottom))
                StringAssert.Contains("Figure Set 1", All)
                ' Only a binder cover goes before the table of contents, which lists the cover and the narratives.
                StringAssert.StartsWith(Options.TOCOptions.Title, Texts(0))
                StringAssert.Contains("Report Cover Page", Texts(0))
                StringAssert.Contains(Options.NarrativeOptions.Title, Texts(0))
                StringAssert.Contains(String.Format("Page {0} of {0}", Texts.Length), Texts(Texts.Length - 1))
                For Each T As String In Texts
                    StringAssert.Contains(SampleStamp.StampText, T)
                Next

                Assert.AreEqual(Texts.Length, PdfPageCount(Report))
            End Using
        End Sub

        ''' <summary>Create PDF... with every item removed: the empty report is written as one blank page.</summary>
        <Test()> Public Sub EmptyReportExportsABlankPdf()
            Dim Options As New PrintOptions(LoadInspection())
            SelectSections(Options)
            Using Report As New FullReport(Options)
                Assert.AreEqual(0, Report.Pages.Count)
                Assert.AreEqual(1, PdfPageCount(Report))
            End Using
        End Sub

        ''' <summary>Exports the report as Create PDF... does, and counts the pages of the file written.</summary>
        Private Shared Function PdfPageCount(ByVal Report As FullReport) As Integer
            Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
            Try
                BriroZo.ActiveReports.Exporters.PDFExporter.Export(Report, FileName)
                Using Pdf = PdfSharp.Pdf.IO.PdfReader.Open(FileName, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                    Return Pdf.PageCount
                End Using
            Finally
                File.Delete(FileName)
            End Try
        End Function

        ''' <summary>The report goes to the printer (here to a PostScript file), one printed page per page.</summary>
        <Test()> Public Sub FullReportPrintsEveryPageToAFile()
            Dim Options As New PrintOptions(LoadInspection())
            SelectSections(Options, PrintSectionTypeEnum.ReportCoverPage, PrintSectionTypeEnum.Narratives, PrintSectionTypeEnum.AddendumPictures)
            Using Report As New FullReport(Options)
                Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ps")
                Try
                    Report.Printer.PrintToFile = True
                    Report.Printer.PrintFileName = FileName
                    Assert.IsTrue(Report.Print(False, False, False))
                    Dim PS As String = File.ReadAllText(FileName)
                    StringAssert.StartsWith("%!PS", PS)
                    Assert.AreEqual(Report.Pages.Count, System.Text.RegularExpressions.Regex.Matches(PS, "^%%Page: ", System.Text.RegularExpressions.RegexOptions.Multiline).Count)
                Finally
                    File.Delete(FileName)
                End Try
            End Using
        End Sub

        ''' <summary>Preview: the viewer shows one picture per page, with its Print and Close buttons on its strip (drawn only when the strip owns them).</summary>
        <Test()> Public Sub PreviewShowsEveryPage()
            Dim Options As New PrintOptions(LoadInspection())
            SelectSections(Options, PrintSectionTypeEnum.ReportCoverPage, PrintSectionTypeEnum.Narratives)
            Using Report As New FullReport(Options)
                Dim Pictures As Integer = -1, Buttons As String() = Nothing
                Dim Check As EventHandler = Sub(s, e)
                                                Dim Viewer As Form = Application.OpenForms.OfType(Of DorraNex.Common.Printing.Forms.ReportViewer)().FirstOrDefault()
                                                If Viewer Is Nothing OrElse Not Viewer.Visible Then Return
                                                Pictures = Viewer.Controls.OfType(Of FlowLayoutPanel)().Single().Controls.OfType(Of PictureBox)().Count()
                                                Dim Strip As ToolStrip = Viewer.Controls.OfType(Of ToolStrip)().Single()
                                                Buttons = Strip.Items.Cast(Of ToolStripItem)().Where(Function(i) i.Owner Is Strip).Select(Function(i) i.Text).ToArray()
                                                Viewer.Close()
                                            End Sub
                AddHandler Application.Idle, Check
                Try
                    DorraNex.Common.Printing.Forms.ReportViewer.Display(Report, Nothing)
                Finally
                    RemoveHandler Application.Idle, Check
                End Try
                Assert.AreEqual(Report.Pages.Count, Pictures)
                Assert.AreEqual(New String() {"Print", "Close"}, Buttons)
            End Using
        End Sub

        ''' <summary>The summary shows only the narratives whose type is marked for the summary, in full or by their summary lines.</summary>
        <Test()> Public Sub SummaryLeavesOutTypesNotMarkedForIt()
            Dim Options As New PrintOptions(LoadInspection())
            SelectSections(Options, PrintSectionTypeEnum.SummaryReport)
            Using Report As New FullReport(Options)
                Dim All As String = String.Join(" ", Report.Pages.Cast(Of Page)().Select(AddressOf PageText))
                StringAssert.Contains(Options.SummaryOptions.Title, All)
                StringAssert.Contains("The chimney flashing is loose.", All)
                StringAssert.DoesNotContain("The chimney is built of brick.", All)
            End Using
            ' Without the full narratives the summary prints each narrative's summary line as text.
            Options.NarrativeOptions.SummaryNotes = False
            Using Report As New FullReport(Options)
                Assert.IsTrue(Report.Pages.Cast(Of Page)().Any(Function(P) P.DrawItems.OfType(Of TextItem)().Any(Function(T) T.Text = "Loose flashing")))
            End Using
        End Sub

        ''' <summary>The general information keeps a contact's lines at their height, so the contacts end on their page.</summary>
        <Test()> Public Sub GeneralInformationPrintsContactsOnOnePage()
            Insert("INSERT INTO [InspectionContacts] ([Inspection_ID], [ContactType], [Name], [Company]) VALUES (@P, 'Client', 'Jane Client', 'Acme Co')", "@P", InspectionID)
            Dim Options As New PrintOptions(LoadInspection())
            SelectSections(Options, PrintSectionTypeEnum.GeneralInformation)
            Using Report As New FullReport(Options)
                Assert.AreEqual(1, Report.Pages.Count)
            End Using
        End Sub

        ''' <summary>An inspection's general comments print in its general information also when the disclaimer is left empty.</summary>
        <Test()> Public Sub GeneralCommentsPrintWithAnEmptyDisclaimer()
            Dim LibraryID As Integer = Insert("INSERT INTO [Libraries] ([Name]) VALUES (@Name)", "@Name", "Comments " & Guid.NewGuid().ToString("N"))
            Dim ID As Integer = Insert("INSERT INTO [Inspections] ([Name], [Library_ID]) VALUES (@Name, @L)", "@Name", "Comments " & Guid.NewGuid().ToString("N"), "@L", LibraryID)
            Insert("INSERT INTO [InspectionGeneralComments] ([Parent_ID], [Summary], [FullText], [Selected]) VALUES (@P, 'Overall', @Text, 1)", "@P", ID, "@Text", Rtf("The house is well kept."))
            Dim Options As New PrintOptions(CType(New InspectionAccess.InspectionsCollection(True).DataTable.Select("ID = " & ID)(0), InspectionAccess.InspectionsRow))
            SelectSections(Options, PrintSectionTypeEnum.GeneralInformation)
            Options.FullReportOptions.Disclaimer = String.Empty
            Using Report As New FullReport(Options)
                StringAssert.Contains("The house is well kept.", String.Join(" ", Report.Pages.Cast(Of Page)().Select(AddressOf PageText)))
            End Using
        End Sub

        ''' <summary>A form prints its title and text, without the client and signature blocks of a contract.</summary>
        <Test()> Public Sub FormPrintsWithoutTheContractBlocks()
            Dim LibraryID As Integer = Insert("INSERT INTO [Libraries] ([Name]) VALUES (@Name)", "@Name", "Form " & Guid.NewGuid().ToString("N"))
            Dim ID As Integer = Insert("INSERT INTO [Inspections] ([Name], [Library_ID]) VALUES (@Name, @L)", "@Name", "Form " & Guid.NewGuid().ToString("N"), "@L", LibraryID)
            Insert("INSERT INTO [InspectionDocuments] ([Parent_ID], [DocumentType_ID], [Name], [Content]) VALUES (@P, @Type, 'Radon Disclosure', @Text)", "@P", ID, "@Type", CInt(DorraNex.Common.Enums.DocumentType.Form), "@Text", Rtf("Radon levels were not tested."))
            Dim Options As New PrintOptions(CType(New InspectionAccess.InspectionsCollection(True).DataTable.Select("ID = " & ID)(0), InspectionAccess.InspectionsRow))
            SelectSections(Options, PrintSectionTypeEnum.Forms)
            Using Report As New FullReport(Options)
                Dim All As String = String.Join(" ", Report.Pages.Cast(Of Page)().Select(AddressOf PageText))
                StringAssert.Contains("Radon levels were not tested.", All)
                StringAssert.DoesNotContain("Client Information:", All)
                StringAssert.DoesNotContain("Client Signature", All)
            End Using
        End Sub

        ''' <summary>The company header of the report cover shows the company's phone and e-mail also when it has no address.</summary>
        <Test()> Public Sub CompanyHeaderShowsThePhoneWithoutAnAddress()
            Dim Company As DorraNex.Common.DAL.CompanyInfoAccess.CompanyInfoRow = DorraNex.Common.Globals.CompanyInfo
            Dim Phone As String = Company.Phone1Value, Email As String = Company.Email
            Company.Phone1Value = "555-0142"
            Company.Email = "office@example.com"
            Try
                StringAssert.IsMatch("^\s*$", Company.CompanyAddress.ToString())
                Dim Options As New PrintOptions(LoadInspection())
                SelectSections(Options, PrintSectionTypeEnum.ReportCoverPage)
                Using Report As New FullReport(Options)
                    Dim All As String = String.Join(" ", Report.Pages.Cast(Of Page)().Select(AddressOf PageText))
                    StringAssert.Contains("555-0142", All)
                    StringAssert.Contains("office@example.com", All)
                End Using
            Finally
                Company.Phone1Value = Phone
                Company.Email = Email
            End Try
        End Sub

        ''' <summary>The chosen sections and their order are kept with the inspection.</summary>
        <Test()> Public Sub SavedPrintOrderIsReadBack()
            Dim Options As New PrintOptions(LoadInspection())
            SelectSections(Options, PrintSectionTypeEnum.AddendumPictures, PrintSectionTypeEnum.Narratives)
            Options.Save(False)

            Dim Reloaded As New PrintOptions(LoadInspection())
            Dim Order As String() = Reloaded.PrintItems.SelectedItems.Cast(Of DataRowView)().Select(Function(V) CStr(V("DisplayName"))).ToArray()
            Assert.AreEqual(New String() {"Addendum Pictures", "Narratives"}, Order)
        End Sub
    End Class
End Namespace
