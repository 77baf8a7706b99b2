Option Compare Text
Option Explicit On
Option Infer Off
Namespace Utils
Public Class [IO]
#Region "Public Constants"

    ''' <summary>
    ''' Built once, when the class is first used, from the company and product of the entry
    ''' assembly. For example, "Company" and "Product" give "Company\Product". The field is
    ''' writable, and later calls use whatever value it holds.
    ''' </summary>
    Public Shared SpecialFoldersStubPath As String = _
        System.IO.Path.Combine(Utils.Reflection.ExeAssemblyInfo.CompanyName, Utils.Reflection.ExeAssemblyInfo.ProductName)

#End Region
#Region "Private Constructor"

    Private Sub New()
    End Sub

#End Region
#Region "Public Functions"
#Region "Path Manipulation"

    ''' <summary>
    ''' Appends a path separator to the end of a file path
    ''' </summary>
    ''' <param name="PathToFix">The path to be fixed</param>
    Public Shared Function FixPath(ByVal PathToFix As String, Optional ByVal TrailingSlash As Boolean = True) As String

        ' Only a backslash counts; a forward slash is left as it is, and at most one trailing
        ' backslash is removed.
        Dim HasTrailing As Boolean = PathToFix.EndsWith("\")

        If TrailingSlash Then
            'We're asking for a trailing slash. Add one if it doesn't exist
            Return PathToFix & IIf(HasTrailing, Nothing, "\")
        Else
            'We're asking for the absence of a trailing slash. Remove one if it exists
            Return IIf(HasTrailing, PathToFix.Substring(0, PathToFix.Length - 1), PathToFix)
        End If

    End Function

    Public Shared Function CheckDirsAreEqual(ByVal DI1 As System.IO.DirectoryInfo, ByVal DI2 As System.IO.DirectoryInfo) As Boolean

        'Handle null cases first

        If DI1 Is Nothing And DI2 Is Nothing Then Return True
        If (DI1 Is Nothing) Or (DI2 Is Nothing) Then Return False

        ' Lower-cased and given a trailing slash before comparing, so "C:\Data" and "c:\data\"
        ' count as equal; Mono's "/" ending is dropped first.
        Return Utils.IO.FixPath(DI1.FullName.ToLower.TrimEnd("/"c)) = Utils.IO.FixPath(DI2.FullName.ToLower.TrimEnd("/"c))

    End Function

    ''' <summary>
    ''' Recursively copies files from [SourceDir] to [DestDir]
    ''' </summary>
    ''' <param name="SourceDir">The directory to take files out of</param>
    ''' <param name="DestDir">The directory to copy files to</param>
    ''' <param name="Recursive">True to do subfolders</param>
    ''' <param name="CopyFiles">True to copy files</param>
    Public Shared Sub CopyFolder(ByVal SourceDir As String, ByVal DestDir As String, Optional ByVal Recursive As Boolean = True, Optional ByVal CopyFiles As Boolean = True, Optional ByVal FileCopiedCallback As FileCopiedCallbackDef = Nothing, Optional ByVal FolderCopiedCallback As FolderCopiedCallbackDef = Nothing)
        CopyFolder(New System.IO.DirectoryInfo(SourceDir), New System.IO.DirectoryInfo(DestDir), Recursive, CopyFiles, FileCopiedCallback, FolderCopiedCallback)
    End Sub

    ''' <summary>
    ''' Recursively copies files from [SourceDir] to [DestDir]
    ''' </summary>
    ''' <param name="SourceDir">The directory to take files out of</param>
    ''' <param name="DestDir">The directory to copy files to</param>
    ''' <param name="Recursive">True to do subfolders</param>
    ''' <param name="CopyFiles">True to copy files</param>
    Public Shared Sub CopyFolder(ByVal SourceDir As System.IO.DirectoryInfo, ByVal DestDir As System.IO.DirectoryInfo, Optional ByVal Recursive As Boolean = True, Optional ByVal CopyFiles As Boolean = True, Optional ByVal FileCopiedCallback As FileCopiedCallbackDef = Nothing, Optional ByVal FolderCopiedCallback As FolderCopiedCallbackDef = Nothing)

        ' Checked before the destination is touched, so a missing source creates nothing.
        If Not SourceDir.Exists Then
            Throw New System.IO.DirectoryNotFoundException("The source directory cannot be found")
        End If


        If Not DestDir.Exists Then
            DestDir.Create()
        End If

        If CopyFiles Then
            For Each F As System.IO.FileInfo In SourceDir.GetFiles
                ' Overwrite is True, so existing files of the same name in the destination are
                ' replaced.
                F.CopyTo(Utils.IO.FixPath(DestDir.FullName) & F.Name, True)
                If FileCopiedCallback IsNot Nothing Then
                    FileCopiedCallback.Invoke(F)
                End If
            Next
        End If

        If Recursive Then
            ' Runs only after this folder's files are copied. With CopyFiles False, this recreates
            ' an empty folder tree.
            For Each D As System.IO.DirectoryInfo In SourceDir.GetDirectories
                CopyFolder(D, New System.IO.DirectoryInfo(Utils.IO.FixPath(DestDir.FullName) & D.Name), Recursive, CopyFiles, FileCopiedCallback, FolderCopiedCallback)
            Next
        End If

        'Callback if needed
        If FolderCopiedCallback IsNot Nothing Then
            ' Runs after this folder's whole subtree has been copied, so folder callbacks arrive
            ' deepest-first and the top source folder comes last.
            FolderCopiedCallback.Invoke(SourceDir)
        End If

    End Sub

#End Region
#Region "Path Validation"

    Public Shared Function EnsurePathExists(ByVal Path As String) As System.IO.DirectoryInfo
        Return EnsurePathExists(New System.IO.DirectoryInfo(Path))
    End Function

    Public Shared Function EnsurePathExists(ByVal Directory As System.IO.DirectoryInfo) As System.IO.DirectoryInfo

        If Directory.Exists Then
            Return Directory
        End If

        ' Walks up to the nearest existing ancestor, then creates the missing levels top-down. For
        ' example, with only C:\A existing, "C:\A\B\C" pushes C and then B, and pops B before C.
        Dim Stack As New Generic.Stack(Of System.IO.DirectoryInfo)
        Dim CurDir As System.IO.DirectoryInfo = Directory
        Stack.Push(CurDir)

        While True
            CurDir = CurDir.Parent
            ' The root has no parent, which ends the walk when no ancestor exists.
            If CurDir Is Nothing Then Exit While
            If CurDir.Exists Then Exit While
            Stack.Push(CurDir)
        End While

        Do While Stack.Count() > 0
            Stack.Pop().Create()
        Loop

        ' A DirectoryInfo caches Exists, so without this refresh the caller would still see False.
        Directory.Refresh() 'Make sure that on return, it doesn't think it doesn't exist

        Return Directory

    End Function

#End Region
#Region "File Reading and Writing"

    Public Shared Function ReadTextFileContents(ByVal FileName As String, Optional ByVal FailIfNotExists As Boolean = True) As String
        Return ReadTextFileContents(New System.IO.FileInfo(FileName), FailIfNotExists)
    End Function

    ''' <summary>
    ''' The debugger does not stop inside this method; a thrown exception shows up at the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerHidden()> _
    Public Shared Function ReadTextFileContents(ByVal File As System.IO.FileInfo, Optional ByVal FailIfNotExists As Boolean = True) As String

        ' A missing file returns an empty string when FailIfNotExists is False, so callers cannot
        ' tell it apart from an empty file.
        If (File Is Nothing) OrElse (Not File.Exists) Then
            If FailIfNotExists Then
                Throw New Exceptions.FileNotFoundException(File)
            Else
                Return String.Empty
            End If
        End If

        ' Returning inside Using still disposes the reader. OpenText reads the file as UTF-8.
        Using SR As System.IO.StreamReader = File.OpenText()
            Return SR.ReadToEnd()
        End Using

    End Function

    Public Shared Sub WriteTextFileContents(ByVal FileInfo As System.IO.FileInfo, ByVal Contents As String)
        WriteTextFileContents(FileInfo.FullName, Contents)
    End Sub

    Public Shared Sub WriteTextFileContents(ByVal Filename As String, ByVal Contents As String)
        ' Creates the file or overwrites it completely. It throws if the folder does not exist.
        Using SW As New System.IO.StreamWriter(Filename)
            SW.Write(Contents)
        End Using
    End Sub

#End Region
#Region "File Paths and Files"

    Public Shared Function GetFileInDir(ByVal Directory As System.IO.DirectoryInfo, ByVal FileName As String) As System.IO.FileInfo
        ' This overload never checks that the file exists.
        Return GetFileInDir(Directory, FileName, False)
    End Function

    Public Shared Function GetFileInDir(ByVal Directory As System.IO.DirectoryInfo, ByVal FileName As String, ByVal ThrowExceptionIfMissing As Boolean) As System.IO.FileInfo
        ' Path.Combine ignores Directory when FileName is an absolute path.
        Dim Output As New System.IO.FileInfo(System.IO.Path.Combine(Directory.FullName, FileName))
        If ThrowExceptionIfMissing AndAlso (Not Output.Exists) Then
            Throw New Exceptions.FileNotFoundException(Output)
        End If
        Return Output
    End Function

    Public Shared Function GetDeepPathInfo(ByVal DirectoryPath As String) As DeepPathInfo
        Return GetDeepPathInfo(New System.IO.DirectoryInfo(DirectoryPath))
    End Function

    ''' <summary>
    ''' Totals cover every nested level. TotalFolders counts subfolders at any depth but not
    ''' Directory itself. For example, 2 files plus one subfolder holding 3 files gives 5 files and
    ''' 1 folder. An unreadable folder throws and ends the whole scan.
    ''' </summary>
    Public Shared Function GetDeepPathInfo(ByVal Directory As System.IO.DirectoryInfo) As DeepPathInfo

        Dim Info As New DeepPathInfo
        Dim CurFile As System.IO.FileInfo
        Dim CurFolder As System.IO.DirectoryInfo

        'Process the files in the current directory
        For Each CurFile In Directory.GetFiles()
            Info.TotalFiles += 1
            ' Length is in bytes and is added into a Long.
            Info.TotalSize += CurFile.Length
        Next

        For Each CurFolder In Directory.GetDirectories
            Info.TotalFolders += 1
            ' DeepPathInfo is a structure. Add changes Info in place here only because Info is a
            ' local variable; a copy would not receive the totals.
            Info.Add( _
                GetDeepPathInfo(CurFolder) _
            )
        Next

        Return Info

    End Function

    ''' <summary>
    ''' Retrieves a number of levels off the end of the final string in a path, fixed with a backslash at the beginning
    ''' </summary>
    ''' <param name="Directory">A DirectoryInfo object containing the path</param>
    ''' <param name="Levels">The number of levels off the end to directory. For instance, with "C:\Windows" and a Level of 1, it would return "\Windows". A [Levels] level of 0 will return <c>"\"</c></param>
    ''' <returns>A subset of a path with a leading backslash</returns>
    Public Shared Function GetPathTail(ByVal Directory As System.IO.DirectoryInfo, ByVal Levels As Integer) As String
        Return GetPathTail(Directory.FullName, Levels)
    End Function

    ''' <summary>
    ''' Retrieves a number of levels off the end of the final string in a path, fixed with a backslash at the beginning
    ''' </summary>
    ''' <param name="FileInfo">A FileInfo object containing the path</param>
    ''' <param name="Levels">The number of levels off the end to directory. For instance, with "C:\Windows" and a Level of 1, it would return "\Windows". A [Levels] level of 0 will return <c>"\"</c></param>
    ''' <returns>A subset of a path with a leading backslash</returns>
    Public Shared Function GetPathTail(ByVal FileInfo As System.IO.FileInfo, ByVal Levels As Integer) As String
        Return GetPathTail(FileInfo.FullName, Levels)
    End Function

    ''' <summary>
    ''' Retrieves a number of levels off the end of the final string in a path, fixed with a backslash at the beginning
    ''' </summary>
    ''' <param name="DirectoryName">The path in question</param>
    ''' <param name="Levels">The number of levels off the end to directory. For instance, with "C:\Windows" and a Level of 1, it would return "\Windows". A [Levels] level of 0 will return <c>"\"</c></param>
    ''' <returns>A subset of a path with a leading backslash</returns>
    Public Shared Function GetPathTail(ByVal DirectoryName As String, ByVal Levels As Integer) As String
        If Levels = 0 Then
            Return "\"
        Else
            ' The trailing slash is removed first, so "C:\Windows\" splits the same way as
            ' "C:\Windows".
            Dim FixedDirectory As String = FixPath(DirectoryName, False).TrimEnd("/"c)
            ' Mono gives paths with "/", which split the same way.
            Dim DirParts() As String = FixedDirectory.Split("\"c, "/"c)
            Dim Tail As String = String.Empty
            For i As Integer = 1 To Levels
                ' Builds the tail from the end. For example, "C:\Windows\System32" with Levels 2
                ' gives "\Windows\System32". Levels must not exceed the number of segments, or the
                ' index goes below zero and throws. A negative Levels skips the loop and returns
                ' an empty string.
                Tail = "\" & DirParts(DirParts.Length - i) & Tail
            Next
            Return Tail
        End If
    End Function

    Public Shared Function GetExeSubDir(ByVal SubDirName As String) As System.IO.DirectoryInfo
        ' Creates the folder by default.
        Return GetExeSubDir(SubDirName, True)
    End Function

    Public Shared Function GetExeSubDir(ByVal SubDirName As String, ByVal AutoCreate As Boolean) As System.IO.DirectoryInfo
        ' Relative to the folder of the running exe, not the current directory.
        Dim PathName As String = System.IO.Path.Combine(Application.StartupPath, SubDirName)
        Return If( _
            AutoCreate, _
            EnsurePathExists(PathName), _
            New System.IO.DirectoryInfo(PathName) _
        )
    End Function


    Public Shared Function GetExeSiblingFile(ByVal FileName As String) As System.IO.FileInfo
        ' Does not check that the file exists.
        Return GetExeSiblingFile(FileName, False)
    End Function

    Public Shared Function GetExeSiblingFile(ByVal FileName As String, ByVal FileMustExist As Boolean) As System.IO.FileInfo
        Dim FullFileName As String = System.IO.Path.Combine(Application.StartupPath, FileName)
        Dim O As New System.IO.FileInfo(FullFileName)

        If FileMustExist AndAlso Not O.Exists Then Throw New Exceptions.FileNotFoundException(O)

        Return O

    End Function

#End Region
#Region "Special Folders"

    Public Shared Function GetSpecialAppFolderPath(ByVal SpecialFolder As System.Environment.SpecialFolder) As String
        ' Only builds the path; nothing is created on disk.
        Return System.IO.Path.Combine(System.Environment.GetFolderPath(SpecialFolder), SpecialFoldersStubPath)
    End Function

    Public Shared Function GetSpecialAppFolderPath(ByVal SpecialFolder As System.Environment.SpecialFolder, ByVal Subfolder As String) As String
        Return System.IO.Path.Combine(GetSpecialAppFolderPath(SpecialFolder), Subfolder)
    End Function

#End Region
#End Region
#Region "Public Delegates"

    Public Delegate Sub FileCopiedCallbackDef(ByVal File As System.IO.FileInfo)
    Public Delegate Sub FolderCopiedCallbackDef(ByVal Folder As System.IO.DirectoryInfo)

#End Region
#Region "Public Subclasses"

    Public Class TextFileLinesCollection
        Inherits Generic.List(Of String)

#Region "Constructor"
        Public Sub New(ByVal FileName As String, Optional ByVal IncludeBlankLines As Boolean = True)
            Me.New(New System.IO.FileInfo(FileName), IncludeBlankLines)
        End Sub
        Public Sub New(ByVal File As System.IO.FileInfo, Optional ByVal IncludeBlankLines As Boolean = True)
                Dim SR As System.IO.StreamReader = File.OpenText
                Dim CurLine As String
                Try

                ' A last line without a line break is still read. A final line break does not add
                ' an empty entry.
                Do While Not SR.EndOfStream

                    CurLine = SR.ReadLine

                    ' ReadLine strips the line endings. With IncludeBlankLines False only
                    ' zero-length lines are dropped, and whitespace-only lines are kept.
                    If IncludeBlankLines OrElse (CurLine.Length > 0) Then Add(CurLine)

                Loop

                Finally
                SR.Close()
                SR = Nothing
                End Try

            End Sub
#End Region

    End Class

#End Region
#Region "Public Structures"

    ''' <summary>
    ''' A value type, so assigning it copies all three totals.
    ''' </summary>
    Public Structure DeepPathInfo
#Region "Public Variables"

        Public TotalFiles As Integer
        Public TotalFolders As Integer
        Public TotalSize As Long

#End Region
#Region "Public Methods"
#Region "Private Functions"

        Friend Sub Add(ByVal Value As DeepPathInfo)
            Me.TotalFiles += Value.TotalFiles
            Me.TotalFolders += Value.TotalFolders
            Me.TotalSize += Value.TotalSize
        End Sub

#End Region
#Region "Overrides"

        Public Overrides Function ToString() As String
            Return _
                CStr(TotalFiles) & " " & IIf(TotalFiles = 1, "file", "files") & ", " & _
                TotalFolders & " " & IIf(TotalFolders = 1, "folder", "folders") & _
                ControlChars.NewLine & _
                "Total Size: " & Format(TotalSize / 1024, "0,0.#") & "K"
        End Function

#End Region
#End Region
    End Structure

#End Region
End Class
End Namespace
