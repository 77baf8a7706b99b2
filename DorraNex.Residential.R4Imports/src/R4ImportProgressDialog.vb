' Runs an R4 library import on a background worker while a dialog shows which branch is being
' imported. OnLoad hands the library to the worker, whose DoWork starts the importer on a worker
' thread. Each ItemImported event from the importer is forwarded through ReportProgress, so
' ProgressChanged updates the labels on the UI thread. When the worker finishes, any error is
' shown and the dialog closes.
Option Strict On
Option Explicit On

Imports DorraNex.Common
Imports BriroZo.Utils.UI


Public Class R4ImportProgressDialog


    ''' <summary>
    '''   Displays the R4 Import Progress dialog and starts the import process
    ''' </summary>
    Public Shared Function Display(ByVal Library As R4Library) As DialogResult
        Return BriroZo.Utils.UI.Forms.Display(New R4ImportProgressDialog(Library))
    End Function


    Private Sub New(ByVal Library As R4Library)
        InitializeComponent()

        Me.Library = Library
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        ' Always True, so the worker path runs; the Else branch would run the import on the UI
        ' thread.
        Dim UseThreadWorker As Boolean = True
        If UseThreadWorker Then
            ImportThreadWorker.RunWorkerAsync(Library)
        Else
            R4LibImporter.BeginImport(Library)
        End If
    End Sub

    Private Sub ImportThreadWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ImportThreadWorker.DoWork
        R4LibImporter.BeginImport(e.Argument)
    End Sub

    Private Sub ImportThreadWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ImportThreadWorker.ProgressChanged
        ' UserState is the branch forwarded by the ItemImported handler; a missing Library,
        ' Section, Narrative or NarrativePicture clears its label.
        With CType(e.UserState, R4LibraryBranch)
            If .Library Is Nothing Then
                Call SetLabelText(lblLibrary, String.Empty)
            Else
                Call SetLabelText(lblLibrary, .Library.Name)
            End If
            If .Section Is Nothing Then
                Call SetLabelText(lblSection, String.Empty)
            Else
                Call SetLabelText(lblSection, .Section.Name)
            End If
            Call SetLabelText(lblCategory, .Category)
            Call SetLabelText(lblComponent, .Component)
            If .Narrative Is Nothing Then
                Call SetLabelText(lblNarrative, String.Empty)
            Else
                Call SetLabelText(lblNarrative, .Narrative.Summary)
            End If
            If .NarrativePicture Is Nothing Then
                Call SetLabelText(lblNarrativePicture, String.Empty)
            Else
                Call SetLabelText(lblNarrativePicture, .NarrativePicture.Caption)
            End If
        End With

        ' Repaints now so the labels show the current branch.
        Me.Refresh()
    End Sub

    Private Sub ImportThreadWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ImportThreadWorker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(Me, e.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The result is set to Abort only on failure; otherwise the existing DialogResult is
            ' kept.
            Me.DialogResult = DialogResult.Abort
        End If
        Me.Close()
    End Sub

    Private Sub R4LibImporter_ItemImported(ByVal Sender As Object, ByVal E As EventArgs) Handles R4LibImporter.ItemImported
        ' This handler runs on the worker thread during BeginImport; ReportProgress carries the
        ' branch to ProgressChanged, and the 0 percentage is not read there.
        ImportThreadWorker.ReportProgress(0, CType(E, R4LibraryImporter.ImportedBranchEventArgs).CurrentBranch)
    End Sub

    Private Sub SetLabelText(ByVal L As Label, ByVal Value As String)
        ' Skips the assignment when the text is unchanged, avoiding a redundant label update.
        If L.Text <> Value Then
            L.Text = Value
        End If
    End Sub




    Private Library As R4Library

    Private WithEvents R4LibImporter As New R4LibraryImporter
End Class
