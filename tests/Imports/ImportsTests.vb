Imports System.IO
Imports NUnit.Framework
Imports DorraNex.Common.DAL.ContactsAccessTableAdapters
Imports DorraNex.Common.Imports
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters
Imports DorraNex.Residential.R3Imports
Imports DorraNex.Residential.R4Imports

Namespace ImportJobs
    ''' <summary>
    ''' Realtors and libraries of R3 and R4 imported through their importers, from
    ''' folders made here in the readers' formats, into the IVR5 database (the SQL Server stand-in;
    ''' IVR5_CONNECTION, or its default port).
    ''' </summary>
    <TestFixture()> Public Class ImportsTests

        Private Root As DirectoryInfo

        <OneTimeSetUp()> Public Sub SetUp()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
            ' As Globals.InitializeResidential does at the start: the logs go to the Settings folder,
            ' the notes' font comes from the options.
            Global.DorraNex.Common.Globals.AppPaths = New Global.DorraNex.Residential.ResidentialAppPaths
            Global.DorraNex.Residential.Options.ProgramOptions.Initialize(New FileInfo(Path.Combine(Path.GetTempPath(), "ProgramOptions_" & Guid.NewGuid().ToString("N") & ".xml")))
            Root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Imports_" & Guid.NewGuid().ToString("N")))
        End Sub

        <OneTimeTearDown()> Public Sub TearDown()
            Root.Delete(True)
        End Sub

        ''' <summary>R3's Realtor.lst gives Agents and referral.lst Others; a name without its file is logged and skipped.</summary>
        <Test()> Public Sub R3RealtorsLandAsContactsWithTheirTypes()
            Dim Tag As String = MakeRealtors("R3")
            Dim Status As ImporterBase.ImportStatus = ImportRealtors(New R3RealtorImporter, Tag)
            Assert.AreEqual(New String() {"Ann " & Tag, "Bob " & Tag}, ContactNames(Tag, "Agent"))
            Assert.AreEqual(New String() {"Carl " & Tag}, ContactNames(Tag, "Other"))
            Assert.AreEqual(3, Status.numImported)
            Assert.AreEqual(1, Status.numNonSevereErrors)
        End Sub

        ''' <summary>R4's Realtor.lst gives Agents and referral.lst Clients; a name without its file is logged and skipped.</summary>
        <Test()> Public Sub R4RealtorsLandAsContactsWithTheirTypes()
            Dim Tag As String = MakeRealtors("R4")
            Dim Status As ImporterBase.ImportStatus = ImportRealtors(New R4RealtorImporter, Tag)
            Assert.AreEqual(New String() {"Ann " & Tag, "Bob " & Tag}, ContactNames(Tag, "Agent"))
            Assert.AreEqual(New String() {"Carl " & Tag}, ContactNames(Tag, "Client"))
            Assert.AreEqual(3, Status.numImported)
            Assert.AreEqual(1, Status.numNonSevereErrors)
        End Sub

        ''' <summary>A contact the directory already holds by name and company is logged as a warning, not imported again.</summary>
        <Test()> Public Sub AContactAlreadyInTheDirectoryIsNotImportedAgain()
            Dim Tag As String = MakeRealtors("R4")
            ImportRealtors(New R4RealtorImporter, Tag)
            Dim Status As ImporterBase.ImportStatus = ImportRealtors(New R4RealtorImporter, Tag)
            Assert.AreEqual(0, Status.numImported)
            Assert.AreEqual(3, Status.numWarnings)
            Assert.AreEqual(2, ContactNames(Tag, "Agent").Length)
        End Sub

        ''' <summary>An R3 library folder becomes a new library with its sections, narratives and pictures.</summary>
        <Test()> Public Sub R3LibraryLandsAsANewLibrary()
            Dim Name As String = MakeLibrary("R3")
            Dim Found As R3Library = New R3LibrariesCollection(Path.Combine(Root.FullName, "R3")).Single()
            ImporterBase.OpenLog("R3LibraryImportLog.txt")
            Call New R3LibraryImporter().BeginImport(Found)
            ImporterBase.CloseLog()
            AssertLibrary(Name)
        End Sub

        ''' <summary>An R4 library folder becomes a new library with its sections, narratives and pictures.</summary>
        <Test()> Public Sub R4LibraryLandsAsANewLibrary()
            Dim Name As String = MakeLibrary("R4")
            Dim Found As R4Library = New R4LibrariesCollection(Path.Combine(Root.FullName, "R4")).Single()
            ImporterBase.OpenLog("R4LibraryImportLog.txt")
            Call New R4LibraryImporter().BeginImport(Found)
            ImporterBase.CloseLog()
            AssertLibrary(Name)
        End Sub

        ''' <summary>
        ''' Realtor.lst names Ann, Bob and Ghost (who has no file); Other\referral.lst names Carl.
        ''' Each contact's file holds its ten lines: name, company, street, city, state, zip, phones, e-mail.
        ''' </summary>
        Private Function MakeRealtors(ByVal Edition As String) As String
            Dim Tag As String = Edition & Guid.NewGuid().ToString("N")
            Dim Dir As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Root.FullName, Edition & "Realtor", "Other"))
            File.WriteAllLines(Path.Combine(Dir.Parent.FullName, "Realtor.lst"), {"Ann " & Tag, "Bob " & Tag, "Ghost " & Tag})
            File.WriteAllLines(Path.Combine(Dir.FullName, "referral.lst"), {"Carl " & Tag})
            For Each Contact As String() In {New String() {Dir.Parent.FullName, "Ann"}, New String() {Dir.Parent.FullName, "Bob"}, New String() {Dir.FullName, "Carl"}}
                File.WriteAllLines(Path.Combine(Contact(0), Contact(1) & " " & Tag & ".txt"), {Contact(1) & " " & Tag, Contact(1) & " Realty", "1 Main St", "Springfield", "IL", "62701", "555-0101", "", "", "a@example.com"})
            Next
            Return Tag
        End Function

        Private Function ImportRealtors(ByVal Importer As ImporterBase, ByVal Tag As String) As ImporterBase.ImportStatus
            Dim Dir As String = Path.Combine(Root.FullName, Tag.Substring(0, 2) & "Realtor")
            ImporterBase.OpenLog("RealtorImportLog.txt")
            Importer.BeginImport(New FileInfo(Path.Combine(Dir, "Realtor.lst")))
            Importer.BeginImport(New FileInfo(Path.Combine(Dir, "Other", "referral.lst")))
            ImporterBase.CloseLog()
            Return ImporterBase.ImportResults
        End Function

        Private Shared Function ContactNames(ByVal Tag As String, ByVal ContactType As String) As String()
            Return New ContactsTableAdapter().GetFilteredData(Tag, Nothing, Nothing, ContactType).Rows.Cast(Of DataRow)().Select(Function(R) CStr(R("Name"))).OrderBy(Function(N) N).ToArray()
        End Function

        ''' <summary>
        ''' POptions2.txt names the sections by line (Foundation, Exterior, Roof...); each section
        ''' folder lists its categories, each category folder its components, and
        ''' "&lt;component&gt; Category.lst" its narratives, with "n-&lt;summary&gt;.jpg" pictures beside.
        ''' </summary>
        Private Function MakeLibrary(ByVal Edition As String) As String
            Dim Name As String = Edition & " Library " & Guid.NewGuid().ToString("N")
            Dim Folder As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Root.FullName, Edition, Name))
            Dim Walls As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Folder.FullName, "Foundation", "Walls"))
            File.WriteAllLines(Path.Combine(Folder.FullName, "POptions2.txt"), {"Foundation", "", "Roof"})
            File.WriteAllLines(Path.Combine(Walls.Parent.FullName, "Foundation.lst"), {"Walls"})
            File.WriteAllLines(Path.Combine(Walls.FullName, "Walls.lst"), {"Cracks"})
            File.WriteAllLines(Path.Combine(Walls.FullName, "Cracks Category.lst"), {"Minor cracks|Informational|1", "Major cracks|Defective"})
            File.WriteAllText(Path.Combine(Walls.FullName, "Minor cracks.txt"), "Settlement cracks were seen.")
            Using Picture As New Bitmap(8, 8)
                Picture.Save(Path.Combine(Walls.FullName, "1-Minor cracks.jpg"), Imaging.ImageFormat.Jpeg)
            End Using
            Directory.CreateDirectory(Path.Combine(Folder.FullName, "Roof"))
            File.WriteAllLines(Path.Combine(Folder.FullName, "Roof", "Roof.lst"), New String() {})
            Return Name
        End Function

        Private Shared Sub AssertLibrary(ByVal Name As String)
            Dim LibraryRow As DataRow = New LibrariesTableAdapter().GetData().Cast(Of DataRow)().Single(Function(R) CStr(R("Name")) = Name)
            Dim Sections As DataTable = New LibrarySectionsTableAdapter().GetData(CInt(LibraryRow("ID")), Global.DorraNex.Common.Enums.IDTypeEnum.Parent)
            Assert.AreEqual(New String() {"Foundation", "Roof"}, Sections.Rows.Cast(Of DataRow)().Select(Function(R) CStr(R("Name"))).ToArray())
            Dim Category As DataRow = New LibraryCategoriesTableAdapter().GetData(CInt(Sections.Rows(0)("ID")), Global.DorraNex.Common.Enums.IDTypeEnum.Parent).Rows(0)
            Dim Component As DataRow = New LibraryComponentsTableAdapter().GetData(CInt(Category("ID")), Global.DorraNex.Common.Enums.IDTypeEnum.Parent).Rows(0)
            Dim Narratives As DataTable = New LibraryNarrativesTableAdapter().GetData(CInt(Component("ID")), Global.DorraNex.Common.Enums.IDTypeEnum.Parent)
            Assert.AreEqual(New String() {"Minor cracks|Informational|True", "Major cracks|Defective|False"}, Narratives.Rows.Cast(Of DataRow)().Select(Function(R) String.Join("|", R("Summary"), R("NarrativeType"), R("Selected"))).ToArray())
            StringAssert.Contains("Settlement cracks were seen.", CStr(Narratives.Rows(0)("FullText")))
            Dim Pictures As DataTable = New LibraryNarrativePicturesTableAdapter().GetData(CInt(Narratives.Rows(0)("ID")), Global.DorraNex.Common.Enums.IDTypeEnum.Parent)
            Assert.AreEqual(1, Pictures.Rows.Count)
        End Sub

    End Class
End Namespace
