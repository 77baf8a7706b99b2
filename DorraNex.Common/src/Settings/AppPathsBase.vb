Option Strict On
Option Explicit On

Imports System.IO

''' <summary>
''' The program's data folders, under the user's application data folder plus the product's
''' relative path (e.g. "SydeLia\DorraNex Residential"): Settings (options, menus, dictionaries,
''' manuals) and OfflineFiles (local web pages). Each program sets one instance into Globals.AppPaths
''' at start.
''' </summary>
Public MustInherit Class AppPathsBase

    Public ReadOnly DataDir As DirectoryInfo

    Protected Sub New(ByVal RelativePath As String)
        DataDir = New DirectoryInfo(Path.Combine( _
            Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
            RelativePath.Replace("\"c, Path.DirectorySeparatorChar)))
    End Sub

    Public Function SettingsFiles(ByVal FileName As String, Optional ByVal FileMustExist As Boolean = True) As FileInfo
        Return GetFile("Settings", FileName, FileMustExist)
    End Function

    Public Function OfflineFiles(ByVal FileName As String, Optional ByVal FileMustExist As Boolean = True) As FileInfo
        Return GetFile("OfflineFiles", FileName, FileMustExist)
    End Function

    Private Function GetFile(ByVal Folder As String, ByVal FileName As String, ByVal FileMustExist As Boolean) As FileInfo
        Dim Dir As DirectoryInfo = DataDir.CreateSubdirectory(Folder)
        Return BriroZo.Utils.IO.GetFileInDir(Dir, FileName, FileMustExist)
    End Function

End Class
