' Lets the user back up chosen inspections from the main collection to files, one file per
' inspection, and restore inspections from backup files. The constructor fills a checked list with
' every inspection row. Display opens the dialog and returns the rows that the Backup button
' stored in the shared _InspectionsForBackup. BackupInspections asks for every file name before
' exporting anything. RestoreInspections passes each chosen file to SelectRestoresDialog and
' reports how many succeeded.
Option Compare Text
Imports DorraNex.Common.DAL.Collections
Imports System.IO
Imports DorraNex.Common.Transport
Imports DorraNex.Common.IO
Imports DorraNex.Residential.DAL
Imports BriroZo.Utils
Imports DorraNex.Residential.Transport

Namespace Forms.InspectionForms
Public Class InspectionsBackupRestoreDialog
    Protected Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' The list holds the row objects themselves, so the checked items in OnBackupClick can be
        ' cast straight back to InspectionsRow.
        Dim vRow As InspectionAccess.InspectionsRow
        For Each vRow In CType(MainInspectionsCollection(), IVTypedCollectionBase(Of InspectionAccess.InspectionsDataTable, InspectionAccess.InspectionsRow, InspectionAccessTableAdapters.InspectionsTableAdapter)).Rows
            Me.clbInspectionsList.Items.Add(vRow)
        Next

    End Sub
    ''' <summary>
    ''' Shared, so it keeps its value after the dialog closes. Display returns whatever it holds
    ''' then; it is cleared before each dialog opens.
    ''' </summary>
    Public Shared _InspectionsForBackup As InspectionAccess.InspectionsRow()
    Public Shared Function Display() As InspectionAccess.InspectionsRow()
      ' Resetting the field means that closing the dialog without a backup returns Nothing, not
      ' the rows from an earlier use.
      _InspectionsForBackup = Nothing
      Dim _frmBackupRestore As New InspectionsBackupRestoreDialog
      UI.Forms.Display(_frmBackupRestore)
      Return _InspectionsForBackup
    End Function

    ''' <summary>
    ''' Wraps one row in a one-element array. With no declared return type, the Boolean from
    ''' BackupInspections comes back as Object.
    ''' </summary>
    Public Shared Function BackupInspection(ByVal inspRow As InspectionAccess.InspectionsRow)
      Dim inspRows() As InspectionAccess.InspectionsRow = New InspectionAccess.InspectionsRow() {inspRow}
      Return BackupInspections(inspRows)
    End Function

    Public Shared Function BackupInspections(ByVal inspRows() As InspectionAccess.InspectionsRow) As Boolean
        ' An empty array returns False without showing any prompt.
        If inspRows.Length = 0 Then
            Return False
        End If
        Dim inspFiles As New ArrayList

        Dim file As String
        Dim transport As New TransportDesktop

        ' All names are collected first, so cancelling, for example, the third of five prompts
        ' returns False with no file written.
        For Each inspRow As InspectionAccess.InspectionsRow In inspRows
            file = DorraNex.Common.IO.PromptForBackupFilename("R5", BackupType.Inspection, inspRow.Name)
            If file Is Nothing Then
                MsgBox("Cancelling Inspections backup")
                Return False
            Else
                inspFiles.Add(file)
            End If
        Next

        ' Index i pairs row i with file name i. The transport is cleared before each export and
        ' saved after it.
        For inspIndex As Integer = 0 To inspRows.Length - 1
            transport.ClearInspections()
            transport.ExportInspection(inspRows(inspIndex).ID)
            transport.SaveInspectionToFile(inspFiles.ToArray(GetType(String))(inspIndex))
        Next

        Return True
    End Function


    Public Shared Sub RestoreInspections(ByVal allowMultiSelect As Boolean)

      Dim restoredInspections() As String = _
          DorraNex.Common.IO.PromptForRestoreFilenames("R5", BackupType.Inspection, allowMultiSelect)
      ' If no file is chosen, the method returns without showing any message.
      If restoredInspections.Length = 0 Then
        Exit Sub
      End If

      Dim successCount As Integer = 0
      For Each restoredInspection As String In restoredInspections
        If SelectRestoresDialog.Display(ImportTypeEnum.InspectionImport, restoredInspection, allowMultiSelect) = DialogResult.OK Then
          successCount = successCount + 1
        End If
      Next
      ' Example: with 3 files and 2 confirmed, the message reads "1 Inspections failed to
      ' restore." followed by "2 Inspections successfully restored."
      If successCount = restoredInspections.Length Then
        MsgBox(String.Format("Restore Inspections Successful!"), MsgBoxStyle.Information, "Restore Successful")
      Else
        MsgBox(String.Format("{0} Inspections failed to restore.{1}{2} Inspections successfully restored.", _
                             restoredInspections.Length - successCount, vbCrLf, successCount), _
               MsgBoxStyle.Exclamation, "Restore Results")
      End If
    End Sub


    Protected Overridable Sub OnSelectAllClick()
        Dim i As Integer
        With Me.clbInspectionsList
            For i = 0 To .Items.Count - 1
                .SetItemChecked(i, True)
            Next i
        End With
    End Sub

    Protected Overridable Sub OnCloseClick()
        Me.Close()
    End Sub

    Protected Overridable Sub OnBackupClick()

        ' Did they check item(s) for backup?
        If Me.clbInspectionsList.CheckedItems.Count = 0 Then
            ' The message returns early and leaves the dialog open, so the user can check items
            ' and try again.
            MsgBox(String.Format("Please select one or more inspections to {0}.", "Backup"), MsgBoxStyle.Exclamation, "Select Inspections")
            Exit Sub
        End If

        Dim inspectionsList As ArrayList = New ArrayList(Me.clbInspectionsList.CheckedItems)
        ' The field is set before the backup runs, so Display's caller receives these rows after
        ' the dialog closes.
        _InspectionsForBackup = inspectionsList.ToArray(GetType(InspectionAccess.InspectionsRow))
        If BackupInspections(_InspectionsForBackup) = False Then
            ' ReDim to -1 leaves a zero-length array, so a cancelled backup hands the caller an
            ' empty array rather than Nothing.
            ReDim Preserve _InspectionsForBackup(-1)
        End If
        ' The dialog closes whether the backup succeeded or was cancelled.
        Me.OnCloseClick()
    End Sub

    ''' <summary>
    ''' Each button handler only calls an overridable method, so a subclass can change what the
    ''' button does.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Me.OnSelectAllClick()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.OnCloseClick()
    End Sub
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Me.OnBackupClick()
    End Sub
End Class
End Namespace
