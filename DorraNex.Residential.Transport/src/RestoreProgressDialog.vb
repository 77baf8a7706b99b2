Imports DorraNex.Common.Transport

''' <summary>
''' Restores one entry of a backup file (SelectRestoresDialog.DoRestore) and shows the transport's
''' progress while it runs: the file is loaded into a TransportDesktop, the import for the entry's
''' type runs once the dialog is shown, and the dialog closes with OK when the transport reports
''' RestoreComplete (Abort when the restore fails).
''' </summary>
Public Class RestoreProgressDialog

    Private ReadOnly _restoreFileName As String
    Private ReadOnly _importInfo As ImportInfo
    Private WithEvents _transport As TransportDesktop

    Public Shared Function Display(ByVal restoreFileName As String, ByVal importInfo As ImportInfo) As DialogResult
        Using dlg As New RestoreProgressDialog(restoreFileName, importInfo)
            Return dlg.ShowDialog()
        End Using
    End Function

    Private Sub New(ByVal restoreFileName As String, ByVal importInfo As ImportInfo)
        InitializeComponent()
        _restoreFileName = restoreFileName
        _importInfo = importInfo
        lblRestoring.Text = String.Format("Restoring '{0}'...", If(importInfo.NewName, importInfo.OldName))
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        Refresh()
        ' Until RestoreComplete arrives the restore counts as not done.
        DialogResult = DialogResult.Abort
        Try
            _transport = New TransportDesktop
            Select Case _importInfo.ImportType
                Case ImportTypeEnum.Library
                    _transport.LoadLibraryFromFile(_restoreFileName)
                    _transport.ImportLibrary(_importInfo)
                Case ImportTypeEnum.Inspection
                    _transport.LoadInspectionFromFile(_restoreFileName)
                    _transport.ImportInspection(_importInfo)
                Case ImportTypeEnum.SystemComponent
                    _transport.LoadSystemTypesFromFile(_restoreFileName)
                    _transport.ImportSystemTypes(_importInfo)
                Case ImportTypeEnum.History
                    _transport.LoadHistoryFromFile(_restoreFileName)
                    _transport.ImportHistory(_importInfo)
            End Select
        Catch ex As Exception
            MsgBox(String.Format("The restore failed.{0}{1}", vbNewLine, ex.Message), MsgBoxStyle.Exclamation, "Restore Failed")
        Finally
            If _transport IsNot Nothing Then _transport.CloseMyDatabase()
        End Try
        Close()
    End Sub

    Private Sub Transport_RestoreStarted(ByVal Sender As Object, ByVal E As TransportBase.RestoreProgressEventArgs) Handles _transport.RestoreStarted
        RestoreProgressBar.Maximum = Math.Max(E.Max, 1)
        RestoreProgressBar.Value = 0
    End Sub

    Private Sub Transport_ItemRestored(ByVal Sender As Object, ByVal E As TransportBase.RestoreProgressEventArgs) Handles _transport.ItemRestored
        If RestoreProgressBar.Value < RestoreProgressBar.Maximum Then RestoreProgressBar.Value += 1
        Application.DoEvents()
    End Sub

    Private Sub Transport_RestoreComplete(ByVal Sender As Object, ByVal E As EventArgs) Handles _transport.RestoreComplete
        RestoreProgressBar.Value = RestoreProgressBar.Maximum
        DialogResult = DialogResult.OK
    End Sub

End Class
