Option Strict On

Namespace IO
    ''' <summary>
    ''' BriroZo.IO, as the callers of the old version name it (BriroZo.IO.GetPathTail, Imports BriroZo.IO):
    ''' the methods are Utils.IO's. A file that imports BriroZo and also writes IO.FileInfo for System.IO
    ''' takes "Imports IO = System.IO".
    ''' </summary>
    Public Module IOFunctions

        Public Function FixPath(ByVal PathToFix As String, Optional ByVal TrailingSlash As Boolean = True) As String
            Return Utils.IO.FixPath(PathToFix, TrailingSlash)
        End Function

        Public Function CheckDirsAreEqual(ByVal DI1 As System.IO.DirectoryInfo, ByVal DI2 As System.IO.DirectoryInfo) As Boolean
            Return Utils.IO.CheckDirsAreEqual(DI1, DI2)
        End Function

        Public Function EnsurePathExists(ByVal Path As String) As System.IO.DirectoryInfo
            Return Utils.IO.EnsurePathExists(Path)
        End Function

        Public Function EnsurePathExists(ByVal Directory As System.IO.DirectoryInfo) As System.IO.DirectoryInfo
            Return Utils.IO.EnsurePathExists(Directory)
        End Function

        Public Sub CopyFolder(ByVal SourceDir As String, ByVal DestDir As String, Optional ByVal Recursive As Boolean = True, Optional ByVal CopyFiles As Boolean = True, Optional ByVal FileCopiedCallback As Utils.IO.FileCopiedCallbackDef = Nothing, Optional ByVal FolderCopiedCallback As Utils.IO.FolderCopiedCallbackDef = Nothing)
            Utils.IO.CopyFolder(SourceDir, DestDir, Recursive, CopyFiles, FileCopiedCallback, FolderCopiedCallback)
        End Sub

        Public Function GetDeepPathInfo(ByVal Directory As System.IO.DirectoryInfo) As Utils.IO.DeepPathInfo
            Return Utils.IO.GetDeepPathInfo(Directory)
        End Function

        Public Function ReadTextFileContents(ByVal FileName As String, Optional ByVal FailIfNotExists As Boolean = True) As String
            Return Utils.IO.ReadTextFileContents(FileName, FailIfNotExists)
        End Function

        Public Function ReadTextFileContents(ByVal File As System.IO.FileInfo, Optional ByVal FailIfNotExists As Boolean = True) As String
            Return Utils.IO.ReadTextFileContents(File, FailIfNotExists)
        End Function

        Public Sub WriteTextFileContents(ByVal FileInfo As System.IO.FileInfo, ByVal Contents As String)
            Utils.IO.WriteTextFileContents(FileInfo, Contents)
        End Sub

        Public Sub WriteTextFileContents(ByVal Filename As String, ByVal Contents As String)
            Utils.IO.WriteTextFileContents(Filename, Contents)
        End Sub

        Public Function GetFileInDir(ByVal Directory As System.IO.DirectoryInfo, ByVal FileName As String, Optional ByVal ThrowExceptionIfMissing As Boolean = False) As System.IO.FileInfo
            Return Utils.IO.GetFileInDir(Directory, FileName, ThrowExceptionIfMissing)
        End Function

        Public Function GetPathTail(ByVal FileInfo As System.IO.FileInfo, ByVal Levels As Integer) As String
            Return Utils.IO.GetPathTail(FileInfo, Levels)
        End Function

        Public Function GetPathTail(ByVal DirectoryName As String, ByVal Levels As Integer) As String
            Return Utils.IO.GetPathTail(DirectoryName, Levels)
        End Function

    End Module
End Namespace
