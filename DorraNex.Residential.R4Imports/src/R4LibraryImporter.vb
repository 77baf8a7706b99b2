' Imports a library stored as R4 folders and text files into the R5 library tables, one database
' row per item. BeginImport settles a unique library name and inserts the library row. It then
' loads loose documents from the Narratives folder, and after that walks a tree of sections,
' categories, components, narratives and pictures; each level reads a list file and passes its
' inserted row's ID to the next level down. The shared CurrentBranch is updated at every level and
' sent out with each ItemImported event. Each level catches its own failures, logs them and counts
' them in ImportResults, so one broken branch does not stop its siblings.
Imports DorraNex.Common
Imports DorraNex.Common.Imports
Imports DorraNex.Residential.DAL
Imports BriroZo
Imports IO = System.IO

Public Class R4LibraryImporter
    Inherits ImporterBase

    ''' <summary>
    ''' Set by BeginImport and read again in ProcessNarratives, so BeginImport must run before any
    ''' Process method.
    ''' </summary>
    Private R4Lib As R4Library
    ''' <summary>
    ''' A single branch object that the walk overwrites level by level: Section for each section,
    ''' Category for each category, and so on. A field is only replaced when its own level is
    ''' reached again. Every ImportedBranchEventArgs is given this same CurrentBranch.
    ''' </summary>
    Private CurrentBranch As New R4LibraryBranch

    ''' <summary>
    ''' importObj must convert to R4Library. Cancelling the name prompt returns without inserting
    ''' anything and without raising ImportComplete. Every other path raises ImportComplete exactly
    ''' once.
    ''' </summary>
    Public Overrides Sub BeginImport(ByVal importObj As Object)
        R4Lib = importObj
        Dim NewLibraryID As Int32 = 0
        Dim vfm As New BriroZo.DAL.VirtualColumns.VirtualFieldManager

        ' Static, so the collection is built once per importer instance. Load runs on every call,
        ' so the name check sees libraries inserted by earlier imports.
        Static Libraries As New DAL.LibraryAccess.LibrariesCollection
        Libraries.Load(False)

        Dim NewName As String
        Dim CurrentR4Library As R4Library = R4Lib
        NewName = CurrentR4Library.Name
        ' Keeps prompting until the name is free. For example, if "Main" already exists and the
        ' user types "Main" again, the prompt simply repeats.
        While Libraries.FindRow("Name", NewName) IsNot Nothing
            Dim Message As String
            ' Only the incoming object's Name and OriginalName are compared here; NewName from the
            ' prompt does not affect which message is chosen, because Name is assigned only after
            ' the loop.
            If CurrentR4Library.Name = CurrentR4Library.OriginalName Then
                Message = String.Format("You are trying to import the R4 library '{0}'" & vbNewLine & _
                                        "but a library with that name already exists in R5." & vbNewLine & vbNewLine & _
                                        "Please enter a new name for the imported library.", NewName)
            Else
                Message = String.Format("You are trying to import the library '{0}' as '{1}'" & vbNewLine & _
                                        "but a library with the name already exists in R5." & vbNewLine & vbNewLine & _
                                        "Please enter a new name for the imported library.", CurrentR4Library.OriginalName, NewName)
            End If
            NewName = InputBox(Message, "Import Library", NewName)
            ' InputBox returns an empty string both on Cancel and when the user clears the box, so
            ' either one abandons the import.
            If NewName.Length = 0 Then Return ' Cancelled
        End While

        Try
            CurrentR4Library.Name = NewName
            CurrentBranch.Library = R4Lib
            With vfm
                .ClearAllFields()
                ' The library's Notes are stored as RTF inside the virtual-field XML, which is
                ' then passed to Insert.
                .Field("Notes") = RTF.RTFProcessor.ConvertTextToRTF("This was your original '" & R4Lib.OriginalName & "' library imported from DorraNex R4", Globals.ProgramOptions.R4ImportOptions.DefaultRTFFont)
            End With
            ' NewLibraryID, as it stands after this call, is the value passed to both child passes
            ' below.
            Libraries.TableAdapter.Insert(NewLibraryID, CurrentR4Library.Name, Nothing, Nothing, vfm.XML, Nothing)
            RaiseEventItemImported(Me, New ImportedBranchEventArgs(CurrentBranch))
        Catch ex As Exception
            ' If the library row fails, ImportComplete is still raised, and documents and sections
            ' are not attempted.
            LogFile.WriteLine("ERROR:  Exception {0} when importing Library {1}", ex.Message, R4Lib.Name)
            ImportResults.numSevereErrors += 1
            RaiseEventImportComplete(Me)
            Exit Sub
        End Try

        ' Documents go in before sections. ProcessSections can delete the library row if its
        ' options files are missing, but it does not remove the documents inserted here.
        ProcessDocuments(NewLibraryID, R4Lib.Folder)
        ProcessSections(NewLibraryID, R4Lib.Folder)
        RaiseEventImportComplete(Me)
    End Sub

    ''' <summary>
    ''' Every file in the Narratives subfolder becomes one library document whose name is the file
    ''' name without its extension. The type depends on that name, and each type keeps its own
    ''' running sort order starting at 1.
    ''' </summary>
    Private Sub ProcessDocuments(ByVal LibraryID As Integer, ByVal RootFolder As IO.DirectoryInfo)

        Static LibrDoc As New Common.DAL.LibraryAccessTableAdapters.LibraryDocumentsTableAdapter

        Dim NewName As String = String.Empty
        Dim DocContents As String
        Dim CountContracts As Int32 = 0
        Dim CountLetters As Int32 = 0
        Dim CountTips As Int32 = 0
        Dim docNewID As Int32
        Dim Files() As IO.FileInfo
        Dim aFile As IO.FileInfo = Nothing

        Dim R4Narratives As New IO.DirectoryInfo(IO.Path.Combine(RootFolder.FullName, "Narratives"))
        Try
            Files = R4Narratives.GetFiles()
            For Each aFile In Files
                With aFile
                    ' For example, "Contract Terms.txt" becomes "Contract Terms".
                    NewName = .Name.Substring(0, .Name.Length - .Extension.Length)
                End With
                DocContents = RTF.RTFProcessor.ConvertTextToRTF(Utils.IO.ReadTextFileContents(aFile, True), Globals.ProgramOptions.R4ImportOptions.DefaultRTFFont)
                ' Select Case True takes the first matching Case, compared case-insensitively
                ' through ToUpper. "Contract Letter" becomes a Contract because the prefix test
                ' comes first, "Cover letter" becomes a Letter, and anything else becomes Tips.
                ' For files Contract A, Cover Letter and Roof, each gets sort order 1 in its own
                ' type.
                Select Case True
                    Case NewName.ToUpper.StartsWith("CONTRACT")
                        CountContracts += 1
                        LibrDoc.Insert(docNewID, LibraryID, Enums.eDocType.Contract, 0, NewName, DocContents, CountContracts, Nothing)
                    Case NewName.ToUpper.Contains("LETTER")
                        CountLetters += 1
                        LibrDoc.Insert(docNewID, LibraryID, Enums.eDocType.Letter, 0, NewName, DocContents, CountLetters, Nothing)
                    Case Else
                        CountTips += 1
                        LibrDoc.Insert(docNewID, LibraryID, Enums.eDocType.Tips, 0, NewName, DocContents, CountTips, Nothing)
                End Select
            Next
        Catch ex As IO.DirectoryNotFoundException
            ' GetFiles throws this when the Narratives folder is absent. One Try wraps the whole
            ' loop, so any exception also skips every file after the one that failed.
            LogFile.WriteLine("ERROR:  Directory not found: {0}, Documents not imported", R4Narratives.FullName)
            ImportResults.numNonSevereErrors += 1
        Catch ex As IO.FileNotFoundException
            LogFile.WriteLine("ERROR:  File not found: {0}, Documents not imported", aFile.FullName)
            ImportResults.numNonSevereErrors += 1
        Catch ex As Exception
            LogFile.WriteLine("ERROR:  Exception {0} when importing Document {1}", ex.Message, NewName)
            ImportResults.numSevereErrors += 1
        End Try
    End Sub

    ''' <summary>
    ''' Section names come from two text files, one line per slot. The line at position i names the
    ''' section, and the folder used is the R4SectionFoldersEnum name whose value is i. Empty or
    ''' missing lines are skipped.
    ''' </summary>
    Private Sub ProcessSections(ByVal LibraryID As Integer, ByVal RootFolder As IO.DirectoryInfo)

        Static Sections As New DAL.LibraryAccess.LibrarySectionsCollection
        Static vfm As New BriroZo.DAL.VirtualColumns.VirtualFieldManager

        Dim SectionNumber As Integer = 0
        Const LastR3Folder As String = "LastR3Folder"
        Const FirstR4Folder As String = "FirstR4Folder"
        Const LastR4Folder As String = "LastR4Folder"
        ' The number of slots equals the number of R4SectionFoldersEnum members. The positions
        ' parsed from R4SectionFoldersPositionsEnum must fall inside this range, or the array
        ' writes below throw.
        Dim SectionFoldersLength As Integer = [Enum].GetValues(GetType(Enums.R4SectionFoldersEnum)).Length
        Dim SectionName As String = String.Empty

        Dim POptions As New IO.FileInfo(RootFolder.FullName & "\POptions2.txt")
        Dim POptions2A As New IO.FileInfo(RootFolder.FullName & "\POptions2A.txt")
        Dim sr As IO.StreamReader = Nothing
        ' Slots that are never filled stay Nothing and are skipped by the IsNullOrEmpty test in
        ' the main loop.
        Dim R5Sections(SectionFoldersLength - 1) As String

        Try
            ' POptions2.txt is preferred, with SecOptions.txt as the fallback. One of the two is
            ' required.
            If Not POptions.Exists Then
                LogFile.WriteLine("WARNING:  ProcessSections(), File not found: {0}, looking for SecOptions.txt", POptions.FullName)
                POptions = New IO.FileInfo(RootFolder.FullName & "\SecOptions.txt")
                If Not POptions.Exists Then
                    LogFile.WriteLine("ERROR:  ProcessSections(), File not found: {0}, aborting R4 Library Import.", POptions.FullName)
                    ' With neither file present, only the library row is deleted. The thrown
                    ' FileNotFoundException is caught below and counted as a non-severe error, not
                    ' a severe one.
                    Dim librs As New DAL.LibraryAccess.LibrariesCollection(True)
                    librs.TableAdapter.Delete(LibraryID)
                    Throw New System.IO.FileNotFoundException
                End If
            End If

            sr = POptions.OpenText()
            With sr
                ' Fills slots 0 through the LastR3Folder position. ReadLine returns Nothing once
                ' the file runs out, so a short file just leaves trailing slots empty.
                For i As Integer = 0 To CInt([Enum].Parse(GetType(Enums.R4SectionFoldersPositionsEnum), LastR3Folder))
                    R5Sections(i) = .ReadLine()
                Next
            End With
            sr.Close()

            ' POptions2A.txt is optional. Without it, the slots from FirstR4Folder to LastR4Folder
            ' stay empty, and only a warning is logged, with no counter increased.
            If POptions2A.Exists Then
                sr = POptions2A.OpenText()
                With sr
                    For i As Integer = CInt([Enum].Parse(GetType(Enums.R4SectionFoldersPositionsEnum), FirstR4Folder)) To CInt([Enum].Parse(GetType(Enums.R4SectionFoldersPositionsEnum), LastR4Folder))
                        R5Sections(i) = .ReadLine()
                    Next
                End With
                sr.Close()
            Else
                LogFile.WriteLine("WARNING:  ProcessSections(), File not found: {0}", POptions2A.FullName)
            End If

            For i As Integer = 0 To SectionFoldersLength - 1
                SectionName = R5Sections(i)
                If String.IsNullOrEmpty(R5Sections(i)) Then Continue For
                ' This only finds the right folder if the position values and the
                ' R4SectionFoldersEnum values match for each slot.
                Dim SectionPath As String = String.Concat(RootFolder.FullName, "\", [Enum].GetName(GetType(Enums.R4SectionFoldersEnum), i))
                Dim SectionDir As New IO.DirectoryInfo(SectionPath)
                Dim aFile As IO.FileInfo = Utils.IO.GetFileInDir(SectionDir, "General Narrative.txt", False)
                Dim SectionNotes As String = RTF.RTFProcessor.ConvertTextToRTF(Utils.IO.ReadTextFileContents(aFile, False), Globals.ProgramOptions.R4ImportOptions.DefaultRTFFont)
                ' create a new R4Section object for our import
                CurrentBranch.Section = New R4Section(R5Sections(i), SectionNotes)
                ' add the section to the library sections table
                With vfm
                    .ClearAllFields()
                    .Field("Notes") = SectionNotes
                End With
                ' SectionNumber, as it stands after this call, becomes the parent ID handed to
                ' ProcessCategories.
                Sections.TableAdapter.Insert(SectionNumber, LibraryID, R5Sections(i), Nothing, vfm.XML)
                RaiseEventItemImported(Me, New ImportedBranchEventArgs(CurrentBranch))
                ' ProcessCategories catches its own exceptions, so a failing category tree does
                ' not end this loop.
                ProcessCategories(SectionNumber, SectionDir)
            Next

        Catch ex As IO.DirectoryNotFoundException
            ' One Try covers every section, so an exception escaping from one section stops all
            ' the sections after it.
            LogFile.WriteLine("ERROR:  Sections not imported, Directory not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As IO.FileNotFoundException
            LogFile.WriteLine("ERROR:  Sections not imported, File not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As Exception
            LogFile.WriteLine("ERROR:  Exception {0} when importing Section {1}", ex.Message, SectionName)
            ImportResults.numSevereErrors += 1
        End Try
    End Sub

    ''' <summary>
    ''' Reads a list file named after the section folder, for example Roof\Roof.lst. Each line is
    ''' both a category name and the name of a subfolder holding that category's components.
    ''' </summary>
    Private Sub ProcessCategories(ByVal NewSectionID As Integer, ByVal RootFolder As IO.DirectoryInfo)
        Static Categories As New DAL.LibraryAccess.LibraryCategoriesCollection

        Dim NewCategoryID As Int32 = 0
        Dim CategoryName As String = String.Empty
        Dim CategoryDir As IO.DirectoryInfo
        Dim CategoryListFile As New IO.FileInfo(String.Concat(RootFolder.FullName, "\", RootFolder.Name, ".lst"))
        Dim sr As IO.StreamReader = Nothing

        Try
            ' OpenText throws FileNotFoundException when the .lst file is missing, and this is
            ' counted as non-severe.
            sr = CategoryListFile.OpenText()
            With sr
                While Not .EndOfStream
                    CategoryName = .ReadLine()
                    CurrentBranch.Category = CategoryName
                    Categories.TableAdapter.Insert(NewCategoryID, NewSectionID, CategoryName, Nothing, Nothing)
                    RaiseEventItemImported(Me, New ImportedBranchEventArgs(CurrentBranch))
                    CategoryDir = New IO.DirectoryInfo(String.Concat(RootFolder.FullName, "\", CategoryName))
                    ' Each category row is inserted and announced before its components are read.
                    ProcessComponents(NewCategoryID, CategoryDir)
                End While
            End With
        Catch ex As IO.DirectoryNotFoundException
            LogFile.WriteLine("ERROR: Categories not imported, Directory not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As IO.FileNotFoundException
            LogFile.WriteLine("ERROR: Categories not imported, File not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As Exception
            LogFile.WriteLine("ERROR:  Exception {0} when importing Category {1}", ex.Message, CategoryName)
            ImportResults.numSevereErrors += 1
        Finally
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Works like ProcessCategories one level down: the category folder's own .lst file lists the
    ''' components. Each component's narratives are read from a "&lt;component&gt; Category.lst"
    ''' file in the same folder, for example "Shingles Category.lst".
    ''' </summary>
    Private Sub ProcessComponents(ByVal NewCategoryID As Integer, ByVal RootFolder As IO.DirectoryInfo)

        Static Components As New DAL.LibraryAccess.LibraryComponentsCollection

        Dim NewComponentID As Int32 = 0
        Dim ComponentName As String = String.Empty
        Dim ComponentListFile As New IO.FileInfo(String.Concat(RootFolder.FullName, "\", RootFolder.Name, ".lst"))
        Dim NarrativeListFile As IO.FileInfo
        Dim sr As IO.StreamReader = Nothing

        Try
            sr = ComponentListFile.OpenText()
            With sr
                While Not .EndOfStream
                    ComponentName = .ReadLine()
                    CurrentBranch.Component = ComponentName
                    Components.TableAdapter.Insert(NewComponentID, NewCategoryID, ComponentName, Nothing, Nothing)
                    RaiseEventItemImported(Me, New ImportedBranchEventArgs(CurrentBranch))
                    ' The narrative list sits beside the component list, not in a component
                    ' subfolder.
                    NarrativeListFile = New IO.FileInfo(String.Format("{0}\{1} Category.lst", RootFolder.FullName, ComponentName))
                    ProcessNarratives(NewComponentID, NarrativeListFile)
                End While
            End With
        Catch ex As IO.DirectoryNotFoundException
            LogFile.WriteLine("ERROR: Components not imported, Directory not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As IO.FileNotFoundException
            LogFile.WriteLine("ERROR: Components not imported, File not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As Exception
            LogFile.WriteLine("ERROR:  Exception {0} when importing Component {1}", ex.Message, ComponentName)
            ImportResults.numSevereErrors += 1
        Finally
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        End Try
    End Sub

    Private Sub ProcessNarratives(ByVal NewComponentID As Integer, ByVal NarrativeListFile As IO.FileInfo)

        Static Narratives As New DAL.LibraryAccess.LibraryNarrativesCollection
        Static vfm As New BriroZo.DAL.VirtualColumns.VirtualFieldManager

        Dim NewNarrativeID As Int32
        Dim SortOrder As Integer
        Dim NarrationLine As String = String.Empty
        Dim NarrationInRTF As String
        Dim sr As IO.StreamReader = Nothing

        Try
            sr = NarrativeListFile.OpenText()
            With sr
                While Not .EndOfStream
                    SortOrder += 1
                    NarrationLine = .ReadLine()
                    ' The R4Narrative is built outside the inner Try, so an exception here goes to
                    ' the outer handlers and ends the rest of this file.
                    Dim r4Narr As New R4Narrative(R4Lib, NarrationLine, NarrativeListFile.Directory)
                    CurrentBranch.Narrative = r4Narr
                    ' Any failure while inserting one narrative or its pictures is logged as a
                    ' duplicate-line warning, whatever the actual exception, and the next line is
                    ' still processed.
                    Try
                        With r4Narr
                            NarrationInRTF = RTF.RTFProcessor.ConvertTextToRTF(.FullText, Globals.ProgramOptions.R4ImportOptions.DefaultRTFFont)
                            With vfm
                                .ClearAllFields()
                                .Field("Notes") = RTF.RTFProcessor.ConvertTextToRTF(r4Narr.Notes, Globals.ProgramOptions.R4ImportOptions.DefaultRTFFont)
                            End With
                            Narratives.TableAdapter.Insert(NewNarrativeID, NewComponentID, .NarrativeType, .Summary, NarrationInRTF, .Selected, SortOrder, vfm.XML)
                            RaiseEventItemImported(Me, New ImportedBranchEventArgs(CurrentBranch))
                            ' Pictures are looked up in the list file's folder, keyed by the
                            ' narrative's Summary.
                            ProcessNarrativePictures(NewNarrativeID, r4Narr.Summary, New IO.DirectoryInfo(NarrativeListFile.DirectoryName))
                        End With
                    Catch ex As Exception
                        LogFile.WriteLine("WARNING:  Problem in {0}: Duplicate Line: {1}", NarrativeListFile.FullName, NarrationLine)
                        ImportResults.numWarnings += 1
                    End Try
                End While
            End With
        Catch ex As IO.DirectoryNotFoundException
            LogFile.WriteLine("ERROR: Narratives not imported, Directory not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As IO.FileNotFoundException
            LogFile.WriteLine("ERROR:  Narratives not imported, File not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As Exception
            ' Reached only for errors outside the per-line Try, such as a failure to open or read
            ' the list file.
            LogFile.WriteLine("ERROR:  Exception {0} when importing Narrative {1}", ex.Message, NarrationLine)
            ImportResults.numSevereErrors += 1
        Finally
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' For each picture file found, a row is inserted under the given narrative. Caption, sort
    ''' order and image data come from R4NarrativePicture, built from the file.
    ''' </summary>
    Private Sub ProcessNarrativePictures(ByVal NewNarrativeID As Integer, ByVal R4NarrSummary As String, ByVal NarrativeDirectory As System.IO.DirectoryInfo)

        Static NarrativePictures As New DAL.LibraryAccess.LibraryNarrativePicturesCollection

        Dim r4NP As R4NarrativePicture = Nothing
        Dim NewNarrativePictureID As Int32
        Dim fname As String = Nothing
        Dim thisImage As IO.FileInfo
        Const MaxNumImages As Integer = 9
        Dim i As Int32

        Try
            ' Looks for up to nine pictures named "1-<summary>.jpg" through "9-<summary>.jpg".
            ' Gaps are skipped, so if only 2- and 5- exist, two rows are inserted.
            For i = 1 To MaxNumImages
                fname = String.Format("{0}\{1}-{2}.jpg", NarrativeDirectory.FullName, i.ToString, R4NarrSummary)
                thisImage = New IO.FileInfo(fname)
                ' The branch is cleared for every slot, so an event never reports a picture left
                ' over from an earlier slot or narrative.
                CurrentBranch.NarrativePicture = Nothing
                If Not thisImage.Exists Then
                    Continue For
                End If
                r4NP = New R4NarrativePicture(thisImage.FullName)
                CurrentBranch.NarrativePicture = r4NP
                With r4NP
                    NarrativePictures.TableAdapter.Insert(NewNarrativePictureID, NewNarrativeID, .Caption, .Sort, .OriginalImageData, .AnnotationData, .CompositeImageData, .CompositeImageThumbnailData, Nothing)
                    RaiseEventItemImported(Me, New ImportedBranchEventArgs(CurrentBranch))
                End With
            Next
        Catch ex As IO.DirectoryNotFoundException
            LogFile.WriteLine("ERROR: Narrative Picture not imported, Directory not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As IO.FileNotFoundException
            LogFile.WriteLine("ERROR:  Narrative Picture not imported, File not found: {0}", ex.Message)
            ImportResults.numNonSevereErrors += 1
        Catch ex As Exception
            ' The caption is used once a picture object exists; otherwise the file name being
            ' tried is used.
            LogFile.WriteLine("ERROR:  Exception {0} when importing Narrative Picture {1}", ex.Message, If(r4NP IsNot Nothing, r4NP.Caption, fname))
            ImportResults.numSevereErrors += 1
        End Try
    End Sub

    ''' <summary>
    ''' Event payload for ItemImported. It carries the branch as it was set when the event was
    ''' raised.
    ''' </summary>
    Public Class ImportedBranchEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' ReadOnly only stops this field being reassigned; the branch's own fields can still
        ''' change as the import moves on.
        ''' </summary>
        Public ReadOnly CurrentBranch As R4LibraryBranch
        Public Sub New(ByVal CurrentBranch As R4LibraryBranch)
            Me.CurrentBranch = CurrentBranch
        End Sub
    End Class

End Class
