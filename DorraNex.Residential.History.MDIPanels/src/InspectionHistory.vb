''' <summary>
''' Supplies this panel's inspection actions for its base class. Editing reloads one inspection by
''' ID and shows it in a dialog. Backup asks for a file path, exports the history matching the
''' filter and saves it to that file. Restore lets the user pick archive files, runs the restore
''' dialog and rebuilds the panel when it succeeds.
''' </summary>
Public Class InspectionHistory

#Region " Constructors "
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Inspection Methods "

    Protected Overrides Sub EditInspection(ByVal inspID As Integer)

        ' Reload the inspection
        Dim editColl As New DAL.InspectionAccess.InspectionsCollection(True)   ' No autoDB write
        ' Setting CurrentID positions the collection so that CurrentRow is the inspection to edit.
        ' The True constructor flag is commented as turning off automatic database writes.
        editColl.CurrentID = inspID

        ' Display the inspection dialog
        Dim result As System.Windows.Forms.DialogResult = Residential.Forms.InspectionForms.InspectionInfoDialog.Display(editColl.CurrentRow, _
                                                                                                                        Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.AllButtons, _
                                                                                                                        Me.ParentForm)

    End Sub

    Protected Overrides Function BackupInspectionHistory(ByVal histFilterData As Common.History.MDIPanels.InspectionHistoryBase.HistoryFilterData) As Boolean

        ' Prompt for the backup data path
        Dim exportFilePath As String = Common.IO.PromptForBackupFilename("R5", _
                                                                         Common.IO.BackupType.History, _
                                                                         Nothing)
        ' Nothing means the prompt was cancelled, so no export runs and False is returned.
        If exportFilePath Is Nothing Then Return False

        ' The wait cursor covers the export and the file save, and it is reset just before
        ' returning.
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim result As Boolean

        ' Export the selected inspections
        Dim desktopTransport As New Transport.TransportDesktop
        result = desktopTransport.ExportHistory(histFilterData)
        ' The file is written only when the export succeeds. The returned value reflects the
        ' export result, not the save.
        If result Then
            desktopTransport.SaveHistoryToFile(exportFilePath)
        End If
        desktopTransport = Nothing

        Cursor = System.Windows.Forms.Cursors.Default
        Return result

    End Function

    ''' <summary>
    ''' Restores the archived inspections & releases into this data
    ''' </summary>
    Protected Overrides Sub RestoreInspectionHistory()

        ' Prompt for the backup data path
        Dim restoreFilePaths As String() = Common.IO.PromptForRestoreFilenames("R5", _
                                                                              Common.IO.BackupType.History, _
                                                                              False)
        ' An empty array means no file was chosen. Only the first selected path is passed to the
        ' restore dialog.
        If restoreFilePaths.Length = 0 Then Return

        ' Pop-up to select the inspection
        Dim result As DialogResult = Transport.SelectRestoresDialog.Display(Common.Transport.ImportTypeEnum.History, _
                                                                            restoreFilePaths(0), _
                                                                            False)
        If result = DialogResult.OK Then
            MsgBox(String.Format("Restore Successful!"), _
                        MsgBoxStyle.Information, "Restore Successful")

            ' InitUI followed by ShowAll rebuilds the panel so the restored inspections appear.
            Me.InitUI()
            Me.ShowAll()
        End If

    End Sub

#End Region

End Class
