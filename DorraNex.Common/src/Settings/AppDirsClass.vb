Option Compare Text

Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports BriroZo

Namespace Settings
   ''' <summary>
   ''' Resolves a fixed set of application folders under the startup folder once and checks that
   ''' they exist. It hands out each folder's DirectoryInfo, or a FileInfo for a named file inside
   ''' it.
   ''' </summary>
   Public Class AppDirsClass

      ''' <summary>
      ''' Collects the names of missing folders while the constructor runs; the constructor throws
      ''' if anything was added here.
      ''' </summary>
      Private sbError As New StringBuilder
      ''' <summary>
      ''' Subfolder names such as "Backups\" are appended to this path directly, so it is expected
      ''' to end with a separator.
      ''' </summary>
      Private BaseAppPath As String

      ' Directories
      Private m_MainExeDir As DirectoryInfo
      Private m_BackupsDir As DirectoryInfo
      Private m_ImagesDir As DirectoryInfo
      Private m_InspectionsDir As DirectoryInfo
      Private m_LibrariesDir As DirectoryInfo
      Private m_LookupsDir As DirectoryInfo
      Private m_SchemasDir As DirectoryInfo
      Private m_SettingsDir As DirectoryInfo
      Private m_SoundsDir As DirectoryInfo

      ''' <summary>
      ''' The static local builds one instance on the first call, and all later callers share the
      ''' same directory objects.
      ''' </summary>
      Public Shared Function GetSingleInstance() As AppDirsClass
         Static c As AppDirsClass = New AppDirsClass()
         Return c
      End Function

      ''' <summary>
      ''' Private, so GetSingleInstance is the only way to get an instance.
      ''' </summary>
      Private Sub New()
         BaseAppPath = BriroZo.Utils.IO.FixPath(Application.StartupPath, True)

         'initialize all directories
         m_MainExeDir = InitDir(BaseAppPath)
         ' Every folder is checked before any error is raised, so one exception can list all
         ' missing folders rather than only the first.
         m_BackupsDir = InitDir(BaseAppPath & "Backups\")
         m_ImagesDir = InitDir(BaseAppPath & "Images\")
         m_InspectionsDir = InitDir(BaseAppPath & "Inspections\")
         m_LibrariesDir = InitDir(BaseAppPath & "Libraries\")
         m_LookupsDir = InitDir(BaseAppPath & "Lookups\")
         m_SchemasDir = InitDir(BaseAppPath & "Schemas\")
         m_SettingsDir = InitDir(BaseAppPath & "Settings\")
         m_SoundsDir = InitDir(BaseAppPath & "Sounds\")

         'check for initialization errors
         If sbError.Length <> 0 Then
            ' For example, if Backups and Sounds are both missing, the message lists Backups and
            ' then Sounds, one per line, in the order they were checked.
            Throw New DirectoryNotFoundException("The following folders are missing:" & vbCrLf & sbError.ToString)
         End If

      End Sub

      ''' <summary>
      ''' Does not create the folder; a missing folder is only recorded, and its DirectoryInfo is
      ''' still returned.
      ''' </summary>
      Private Function InitDir(Path As String) As DirectoryInfo
         Dim diTemp As New DirectoryInfo(Path)
         'append any error to the string builder
         If Not diTemp.Exists Then sbError.AppendFormat(diTemp.Name & vbCrLf)
         Return diTemp
      End Function

      'exe dir
      Public Function MainExeDir() As DirectoryInfo
         Return m_MainExeDir
      End Function

      ''' <summary>
      ''' Each folder has two overloads: with no argument it returns the folder, and with a file
      ''' name it returns a FileInfo from GetFileInDir. FileMustExist defaults to True.
      ''' </summary>
      Public Function MainExeDir(FileName As String, Optional FileMustExist As Boolean = True) As FileInfo
         Return BriroZo.Utils.IO.GetFileInDir(m_MainExeDir, FileName, FileMustExist)
      End Function

      'backup dir
      Public Function BackupsDir() As DirectoryInfo
         Return m_BackupsDir
      End Function

      Public Function BackupsDir(FileName As String, Optional FileMustExist As Boolean = True) As FileInfo
         ' With the default True, callers that want a file which may not exist yet must pass False
         ' explicitly.
         Return BriroZo.Utils.IO.GetFileInDir(m_BackupsDir, FileName, FileMustExist)
      End Function

      'image dir
      Public Function ImagesDir() As DirectoryInfo
         Return m_ImagesDir
      End Function

      Public Function ImagesDir(FileName As String, Optional FileMustExist As Boolean = True) As FileInfo
         Return BriroZo.Utils.IO.GetFileInDir(m_ImagesDir, FileName, FileMustExist)
      End Function

      'inspection dir
      Public Function InspectionsDir() As DirectoryInfo
         Return m_InspectionsDir
      End Function

      ''' <summary>
      ''' Same pairing as the other folders; only the stored DirectoryInfo differs.
      ''' </summary>
      Public Function InspectionsDir(FileName As String, Optional FileMustExist As Boolean = True) As FileInfo
         Return BriroZo.Utils.IO.GetFileInDir(m_InspectionsDir, FileName, FileMustExist)
      End Function

      'libraries dir
      Public Function LibrariesDir() As DirectoryInfo
         Return m_LibrariesDir
      End Function

      Public Function LibrariesDir(FileName As String, Optional FileMustExist As Boolean = True) As FileInfo
         Return BriroZo.Utils.IO.GetFileInDir(m_LibrariesDir, FileName, FileMustExist)
      End Function

      'lookup dir
      Public Function LookupsDir() As DirectoryInfo
         Return m_LookupsDir
      End Function

      Public Function LookupsDir(FileName As String, Optional FileMustExist As Boolean = True) As FileInfo
         ' Lookups passes False here, so a lookup file that does not exist yet is still returned.
         Return BriroZo.Utils.IO.GetFileInDir(m_LookupsDir, FileName, FileMustExist)
      End Function

      'schemas dir
      Public Function SchemasDir() As DirectoryInfo
         Return m_SchemasDir
      End Function

      Public Function SchemasDir(Filename As String, Optional FileMustExist As Boolean = True) As FileInfo
         Return BriroZo.Utils.IO.GetFileInDir(m_SchemasDir, Filename, FileMustExist)
      End Function

      'settings dir
      Public Function SettingsDir() As DirectoryInfo
         Return m_SettingsDir
      End Function

      Public Function SettingsDir(Filename As String, Optional FileMustExist As Boolean = True) As FileInfo
         ' UserOptions and Options both pass False here, because their settings files may not
         ' exist yet.
         Return BriroZo.Utils.IO.GetFileInDir(m_SettingsDir, Filename, FileMustExist)
      End Function

      'sounds dir
      Public Function SoundsDir() As DirectoryInfo
         Return m_SoundsDir
      End Function

      Public Function SoundsDir(FileName As String, Optional FileMustExist As Boolean = True) As FileInfo
         ' Same pattern as the other folders, built on m_SoundsDir, which the constructor has
         ' already checked.
         Return BriroZo.Utils.IO.GetFileInDir(m_SoundsDir, FileName, FileMustExist)
      End Function

   End Class
End Namespace
