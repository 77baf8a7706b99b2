Imports System.IO

''' <summary>
''' The R4 libraries found under the R4 program's folder (R4SelectImportedLibraryDialog): each
''' subfolder that holds the section list of a library (POptions2.txt, or SecOptions.txt) is one
''' library. A missing folder throws DirectoryNotFoundException.
''' </summary>
Public Class R4LibrariesCollection
    Inherits System.Collections.ObjectModel.Collection(Of R4Library)

    Public Sub New(ByVal ImportPath As String)
        For Each LibraryDir As DirectoryInfo In New DirectoryInfo(ImportPath).GetDirectories()
            If File.Exists(Path.Combine(LibraryDir.FullName, "POptions2.txt")) OrElse _
                    File.Exists(Path.Combine(LibraryDir.FullName, "SecOptions.txt")) Then
                Add(New R4Library(LibraryDir))
            End If
        Next
    End Sub
End Class

''' <summary>
''' One R4 library folder. Name starts as the folder's name (OriginalName) and is what the library
''' is imported as; the importer renames it when R5 already holds that name.
''' </summary>
Public Class R4Library
    Public ReadOnly Folder As DirectoryInfo
    Public ReadOnly OriginalName As String
    Public Name As String

    Public Sub New(ByVal Folder As DirectoryInfo)
        Me.Folder = Folder
        OriginalName = Folder.Name
        Name = OriginalName
    End Sub

    ''' <summary>Shown in the dialog's import list.</summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class

''' <summary>
''' Where the library import is: R4LibraryImporter fills each level's slot before it raises
''' ItemImported, and R4ImportProgressDialog shows the slots.
''' </summary>
Public Class R4LibraryBranch
    Public Library As R4Library
    Public Section As R4Section
    Public Category As String
    Public Component As String
    Public Narrative As R4Narrative
    Public NarrativePicture As R4NarrativePicture
End Class

Public Class R4Section
    Public ReadOnly Name As String
    Public ReadOnly Notes As String

    Public Sub New(ByVal Name As String, ByVal Notes As String)
        Me.Name = Name
        Me.Notes = Notes
    End Sub
End Class

''' <summary>
''' One line of a component's narrative list ("&lt;component&gt; Category.lst"):
''' Summary[|NarrativeType[|Selected]], where Selected is 1 or True. "|" cannot stand in a file
''' name, so it cannot be part of a summary, which also names the narrative's files in the same
''' folder: "&lt;summary&gt;.txt" holds its full text (the summary when absent), "&lt;summary&gt;.nts"
''' its notes, and "n-&lt;summary&gt;.jpg" its pictures (R4NarrativePicture).
''' </summary>
Public Class R4Narrative
    Public Const DefaultNarrativeType As String = "Informational"

    Public ReadOnly Library As R4Library
    Public ReadOnly Summary As String
    Public ReadOnly NarrativeType As String = DefaultNarrativeType
    Public ReadOnly Selected As Boolean
    Public ReadOnly FullText As String
    Public ReadOnly Notes As String = String.Empty

    Public Sub New(ByVal Library As R4Library, ByVal NarrationLine As String, ByVal Folder As DirectoryInfo)
        Me.Library = Library
        Dim Fields() As String = NarrationLine.Split("|"c)
        Summary = Fields(0).Trim()
        If Fields.Length > 1 AndAlso Fields(1).Trim().Length > 0 Then NarrativeType = Fields(1).Trim()
        If Fields.Length > 2 Then Selected = (Fields(2).Trim() = "1" OrElse String.Equals(Fields(2).Trim(), "True", StringComparison.OrdinalIgnoreCase))

        Dim TextFile As New FileInfo(Path.Combine(Folder.FullName, Summary & ".txt"))
        FullText = If(TextFile.Exists, File.ReadAllText(TextFile.FullName), Summary)
        Dim NotesFile As New FileInfo(Path.Combine(Folder.FullName, Summary & ".nts"))
        If NotesFile.Exists Then Notes = File.ReadAllText(NotesFile.FullName)
    End Sub
End Class

''' <summary>
''' A narrative's picture file "n-&lt;summary&gt;.jpg": n is its sort order and the summary its
''' caption. The picture goes in unannotated, as original and composite, with an 80x80 thumbnail.
''' </summary>
Public Class R4NarrativePicture
    Public ReadOnly Caption As String
    Public ReadOnly Sort As Integer
    Public ReadOnly OriginalImageData As Byte()
    Public ReadOnly AnnotationData As Byte() = Nothing
    Public ReadOnly CompositeImageData As Byte()
    Public ReadOnly CompositeImageThumbnailData As Byte()

    Public Sub New(ByVal FileName As String)
        Dim Name As String = Path.GetFileNameWithoutExtension(FileName)
        Dim Dash As Integer = Name.IndexOf("-"c)
        Sort = CInt(Name.Substring(0, Dash))
        Caption = Name.Substring(Dash + 1)
        OriginalImageData = File.ReadAllBytes(FileName)
        CompositeImageData = OriginalImageData
        Using Img As Image = Image.FromFile(FileName)
            CompositeImageThumbnailData = BriroZo.Utils.GDI.CreateByteArrayFromImage(BriroZo.Utils.GDI.ResizeImage(Img, 80, 80, BriroZo.Enums.ResizeModeEnum.Fit, BriroZo.Enums.ImageResizeQuality.HighQuality), Imaging.ImageFormat.Jpeg)
        End Using
    End Sub
End Class
