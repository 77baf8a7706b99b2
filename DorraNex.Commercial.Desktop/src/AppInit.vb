Option Compare Text

#Region " Imports"

Imports BriroZo
Imports BriroZo.Win32API
Imports BriroZo.Win32API.constants
Imports BriroZo.Zip
Imports DorraNex.Common
Imports DorraNex.Common.Debugging
Imports DorraNex.Common.Objects
Imports System.Data
Imports System.IO
Imports System.Windows.Forms

#End Region

Public Class AppInit

#Region " Declarations "

#Region " Constants "

    Private Const c_TEMP_FOLDER As String = "DorraNex.Backup"
    Private Const c_TEMP_PACK_PATH As String = "{0}\{1}"
    Private Const c_SCHEMA_FILE As String = "{0}.schema"
    Private Const c_ORDER_FILE As String = "{0}.order"
    Private Const c_IVCOLL_KEY As String = "key"
    Private Const c_IVCOLL_NAME As String = "name"
    Private Const c_INTERNAL_EXT As String = "backup"
    Private Const c_EXTERNAL_EXT As String = ".{0}Backup"
    Private Const c_NEXT_ZIP_FILE As String = "{0}.{1}"

#End Region

#Region " Form Controls "

    Private WithEvents m_Progress As ProgressDialog
    Private WithEvents m_Restore As Restore

#End Region

#Region " Member Variables"

    Private m_InputFile As FileInfo
    Private m_TempFolder As DirectoryInfo
    Private m_Manifest As DataSet
    Private m_CurrentIndex As Int32
    Private m_MaxIndex As Int32
    Private m_IsInitPass As Boolean
    Private m_CurrentRow As DataRow

#End Region

#End Region


#Region " Constructor "

    Public Sub New(ByVal BackupFile As String)
        m_InputFile = New FileInfo(BackupFile)
        If Not m_InputFile.Exists Then
            Throw New FileNotFoundException(m_InputFile.FullName)
        End If
    End Sub

#End Region

#Region " Private Functions "

    Private Sub CreateTempFolder()
        Dim parentPath As String = Path.GetTempPath()

        'if parent name ends with a separator, remove it
        If parentPath.EndsWith(Path.DirectorySeparatorChar) Then
            parentPath = parentPath.Remove(parentPath.Length - 1, 1)
        End If

        'create the new path
        m_TempFolder = New DirectoryInfo(String.Format(c_TEMP_PACK_PATH, parentPath, c_TEMP_FOLDER))

        'if it exists, delete it
        If m_TempFolder.Exists Then
            m_TempFolder.Delete(True)
        End If

        m_TempFolder.Create()
    End Sub

    Private Sub ExtractArchive()
        m_IsInitPass = True
        m_Restore = New Restore(m_TempFolder, m_InputFile)
        m_Restore.StartRestore(False)
    End Sub

    Private Sub BuildManifest()
        'Get the type name used for the manifest and schema file names
        Dim IVTypeName As String = MainLibrariesCollection.IVTypeName(Common.Enums.IVTypeNameFormatEnum.NoSpacePlural)

        ' Grab the schema file from the proper directory
        Dim schemaFilename As String = String.Format(c_SCHEMA_FILE, IVTypeName)
        Dim schemaPath As String = AppInfo.Dirs.SchemasDir(schemaFilename, True).FullName

        'Read the manifest schema and order files
        m_Manifest = New DataSet
        m_Manifest.ReadXmlSchema(schemaPath)

        'Fill in the dataset just with the name / key pairs - the only stuff we need
        Dim orderFilename As String = String.Format(c_ORDER_FILE, IVTypeName)
        Dim orderPath As String = String.Format(c_TEMP_PACK_PATH, m_TempFolder, orderFilename)
        m_Manifest.ReadXml(orderPath, XmlReadMode.IgnoreSchema)
    End Sub

    Private Sub BeginRestore()
        m_CurrentIndex = 0
        m_MaxIndex = m_Manifest.Tables(0).Rows.Count - 1
        m_IsInitPass = False

        RestoreNextItem()
    End Sub

    Private Sub RestoreNextItem()
        'If the row index is beyond the maximum index (a manifest with no rows), bail and close the dialog
        If m_CurrentIndex > m_MaxIndex Then
            Cleanup()
            m_Progress.Close()
            Exit Sub
        End If

        'Grab the current row from the table
        Dim row As DataRow = m_Manifest.Tables(0).Rows(m_CurrentIndex)

        'Grab the key value for the row
        Dim key As String = row.Item(c_IVCOLL_KEY).ToString

        'Build a path to the zip file based on the key value
        Dim zipFilename As String = String.Format(c_NEXT_ZIP_FILE, key, c_INTERNAL_EXT)
        Dim zipPath As String = Path.GetFullPath(String.Format(c_TEMP_PACK_PATH, m_TempFolder.FullName, zipFilename))

        'The zip file must lie within the temp folder
        Dim tempRoot As String = m_TempFolder.FullName.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        If Not zipPath.StartsWith(tempRoot, StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidDataException(zipFilename)
        End If

        'Create a new row for the appropriate IV collection
        Dim LibraryKey As String = CreateNewLibraryRow(row)

        'Set the intended path of the ZIP file
        Dim fld As DirectoryInfo = MainLibrariesCollection.GetChildItemDir(LibraryKey)
        fld.Create()

        'Restore the backup file into the intended ZIP file 
        m_Restore = New Restore(fld, zipPath)
        m_Restore.StartRestore(True)
    End Sub

    Private Sub Cleanup()
        m_CurrentIndex = -1
        m_MaxIndex = -1
        m_InputFile = Nothing
        m_Manifest = Nothing
        m_TempFolder = Nothing
    End Sub

    Private Function CreateNewLibraryRow(ByVal ManifestRow As DataRow) As String
        'DorraNex Item Name
        Dim ItemName As String = ManifestRow.Item(c_IVCOLL_NAME).ToString

        'Determine if there's already a library with this name.
        Dim ItemIndex As Int32 = MainLibrariesCollection.FindIndexByName(ItemName)

        If ItemIndex > -1 Then
            MainLibrariesCollection.Delete(ItemIndex)
        End If

        'Create a new row for the main libraries collection table.
        m_CurrentRow = MainLibrariesCollection.DataTable.NewRow

        'Create an DorraNex Item Key
        m_CurrentRow.Item(c_IVCOLL_KEY) = MainLibrariesCollection.GetNextAvailKey

        'Import the remaining columns from the manifest row.
        For Each column As DataColumn In m_Manifest.Tables(0).Columns
            If column.ColumnName.ToLower <> c_IVCOLL_KEY.ToLower Then
                m_CurrentRow.Item(column.ColumnName) = ManifestRow.Item(column.ColumnName)
            End If
        Next column

        'Return the key of the new row
        Return m_CurrentRow.Item(c_IVCOLL_KEY).ToString
    End Function

#End Region

#Region " Event Handlers "

    Private Sub m_Progress_DialogLaunch(ByVal sender As ProgressDialog, ByVal e As System.EventArgs) Handles m_Progress.DialogLaunch
        ExtractArchive()
    End Sub

    Private Sub m_Restore_Cancel(ByVal source As Object, ByVal args As BriroZo.Zip.CancelEventArgs) Handles m_Restore.Cancel
        ' The restore stopped (cancelled or failed): nothing more is restored, and the dialog closes.
        Cleanup()
        m_Progress.Close()
    End Sub

    Private Sub m_Restore_Update(ByVal source As Object, ByVal args As BriroZo.Zip.UpdateEventArgs) Handles m_Restore.Update
        m_Progress.ProgessBarMaximum = args.TotalFiles
        m_Progress.ProgressBarValue = args.FileIndex
    End Sub

    Private Sub m_Restore_Complete(ByVal source As Object, ByVal args As System.EventArgs) Handles m_Restore.Complete
        If m_IsInitPass Then
            m_Progress.ProgessBarMaximum = 0
            m_Progress.ProgressBarValue = 0
            BuildManifest()
            BeginRestore()
        ElseIf m_CurrentIndex < m_MaxIndex Then
            m_Progress.ProgessBarMaximum = 0
            m_Progress.ProgressBarValue = 0

            'Add the new row to the actual data table
            MainLibrariesCollection.DataTable.Rows.Add(m_CurrentRow)

            'Save the main libraries collection
            MainLibrariesCollection.Save()

            'Retrieve the item based on its key (from the current row)
            Dim key As String = m_CurrentRow.Item(c_IVCOLL_KEY).ToString
            Dim [lib] As IVBaseItem = MainLibrariesCollection.Item(key)

            'Force it to load its schemas from the library collection file.
            [lib].Initialize()

            'increment current index
            m_CurrentIndex += +1
            RestoreNextItem()
        Else

            'Add the new row to the actual data table
            MainLibrariesCollection.DataTable.Rows.Add(m_CurrentRow)

            'Save the main libraries collection
            MainLibrariesCollection.Save()

            'Retrieve the item based on its key (from the current row)
            Dim key As String = m_CurrentRow.Item(c_IVCOLL_KEY).ToString
            Dim [lib] As IVBaseItem = MainLibrariesCollection.Item(key)

            'Force it to load its schemas from the library collection file.
            [lib].Initialize()

            'Release unneeded resources
            Cleanup()

            'close dialog
            m_Progress.Close()
        End If
    End Sub

#End Region

#Region " Public Functions "

    Public Function Execute() As Boolean
        Try
            CreateTempFolder()

            m_Progress = New ProgressDialog
            m_Progress.StatusMessage = "Configuring application for first use..."
            m_Progress.StartPosition = FormStartPosition.CenterScreen
            m_Progress.ShowDialog()
            Application.DoEvents()

            Execute = True
        Catch ex As Exception
            Execute = False
        End Try
    End Function

#End Region

#Region " Shared Functions "

    Public Shared Function Initialize(ByVal BackupFile As FileInfo) As Boolean
        Dim app As AppInit = New AppInit(BackupFile.FullName)
        Initialize = app.Execute
    End Function

#End Region

End Class
