' Shows the save and open dialogs used to pick backup files, building both from one filter pattern
' that joins a version string and a backup kind into the file extension. Only shared members
' exist, since the constructor is private.
Option Compare Text

Public Class IO

    Private Sub New()
    End Sub

    Public Enum BackupType
        Library
        Inspection
        System
        History
        ''' <summary>
        ''' Shares System's value, so it yields the same filter and titles as System.
        ''' </summary>
        SystemFiles = System
    End Enum

#Region " Backups "

    Public Shared Function GetBackupFileFilterString(ByVal Version As String, ByVal BackupType As BackupType) As String
        ' Example: Version "7" with Library gives "7 Library Backup (*.7Library)|*.7Library|All
        ' Files (*.*)|*.*"; the version and kind are joined with no dot between them.
        Return String.Format("{0} {1} Backup (*.{0}{1})|*.{0}{1}|All Files (*.*)|*.*", Version, BackupType.ToString())
    End Function

    Public Shared Function PromptForBackupFilename( _
            ByVal Version As String, _
            ByVal BackupType As BackupType, _
            ByVal ItemName As String _
        ) As String
        Dim Title As String
        ' An empty or Nothing ItemName drops the quoted name from the title.
        If (Not String.IsNullOrEmpty(ItemName)) Then
            Title = String.Format("Choose Backup File Name for the {0} '{1}'", BackupType.ToString, ItemName)
        Else
            Title = String.Format("Choose Backup File Name for the {0}", BackupType.ToString)
        End If

        Dim FD As New SaveFileDialog
        FD.Title = Title
        FD.Filter = GetBackupFileFilterString(Version, BackupType)
        FD.FilterIndex = 0
        FD.OverwritePrompt = True
        FD.CheckFileExists = False
        FD.CheckPathExists = True
        ' Cancel returns Nothing and any other result returns the chosen path; an existing file
        ' triggers an overwrite prompt.
        If (FD.ShowDialog() = DialogResult.Cancel) Then
            Return Nothing
        Else
            Return FD.FileName
        End If
    End Function

    Public Shared Function PromptForRestoreFilenames( _
            ByVal Version As String, _
            ByVal BackupType As BackupType, _
            ByVal allowMultiSelect As Boolean _
        ) As String()
        Dim Title As String
        Title = String.Format("Select the {0} Backup files you wish to restore", BackupType.ToString)

        Dim FD As New OpenFileDialog
        FD.Title = Title
        FD.Filter = GetBackupFileFilterString(Version, BackupType)
        FD.FilterIndex = 0
        FD.CheckFileExists = True
        FD.CheckPathExists = True
        FD.Multiselect = allowMultiSelect
        ' Cancel gives an empty array rather than Nothing, so callers can loop over the result
        ' directly.
        If (FD.ShowDialog() = DialogResult.Cancel) Then
            Return New String() {}
        Else
            Return FD.FileNames
        End If
    End Function

#End Region

End Class
