' Two dialogs drive the import of R4 contact lists. The selection dialog looks in its R4 folder
' for Realtor.lst and, if present, Other\referral.lst, and lists them for the user to check. It
' then opens the progress dialog once for each checked file, between opening and closing a shared
' import log. The progress dialog runs an R4RealtorImporter on a BackgroundWorker and forwards
' each ItemImported event through ReportProgress, so the labels are updated on the UI thread. When
' all files are done, ImporterBase.ImportResults decides which summary message appears.
Imports DorraNex.Common
Imports DorraNex.Common.Imports
Imports DorraNex.Residential.R3Imports
Imports System.ComponentModel
Imports System.IO
Imports System.Threading.Thread
Imports System.Data.SqlClient
Imports BriroZo.Utils
Imports DorraNex.Common.Enums
Imports DorraNex.Residential.Enums
Imports DorraNex.Residential.DAL


Public Class R4RealtorImportProgressDialog

    ''' <summary>
    ''' Handed to the worker as its argument, and named in the error message if the import fails.
    ''' </summary>
    Private ReportFile As FileInfo

    'Added to call R4RealtorImporter class
    Private WithEvents R4RptImporter As New R4RealtorImporter

    ''' <summary>
    ''' Shows a modal progress dialog for one file and returns once the dialog has closed itself
    ''' after the worker finishes.
    ''' </summary>
    Public Shared Function Display(ByVal fInfo As FileInfo) As DialogResult
        Dim d As New R4RealtorImportProgressDialog(fInfo)
        Return UI.Forms.Display(d)
    End Function

    ''' <summary>
    ''' Private, so instances come only from Display; the top label shows the file name without its
    ''' extension.
    ''' </summary>
    Private Sub New(ByVal fInfo As FileInfo)
        Me.InitializeComponent()
        ReportFile = fInfo
        Me.SetLabelText(lblReportList, Path.GetFileNameWithoutExtension(fInfo.Name))
        Me.SetLabelText(lblInspection, "Contact")
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' Always True here, so the import runs on ImportThreadWorker and the UI thread stays free
        ' to repaint the labels.
        Dim RunOnBackgroundThread As Boolean = True

        If RunOnBackgroundThread Then
            ImportThreadWorker.RunWorkerAsync(ReportFile)
        Else
            R4RptImporter.BeginImport(ReportFile)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, and e.Argument is the ReportFile passed to RunWorkerAsync; an
    ''' exception from BeginImport arrives in e.Error of RunWorkerCompleted.
    ''' </summary>
    Private Sub ImportThreadWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ImportThreadWorker.DoWork
        R4RptImporter.BeginImport(e.Argument)
    End Sub

    Private Sub ImportThreadWorker_ProgressChanged(ByVal sender As Object, _
      ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
      Handles ImportThreadWorker.ProgressChanged

        ' Runs on the UI thread; UserState is the event args that the ItemImported handler below
        ' passed to ReportProgress.
        Dim Report As R4RealtorImporter.ImportedRealtorEventArgs = CType(e.UserState, R4RealtorImporter.ImportedRealtorEventArgs)

        SetLabelText(lblReportListName, Report.contactType)
        SetLabelText(lblInspectionName, Report.contactName)
        Refresh()
    End Sub

    Private Sub ImportThreadWorker_RunWorkerCompleted(ByVal sender As Object, _
                                                      ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                                                      Handles ImportThreadWorker.RunWorkerCompleted
        ' The dialog closes whether or not there was an error, so Display returns in both cases.
        If e.Error IsNot Nothing Then
            MsgBox("Error importing " & ReportFile.Name & vbCrLf & "Error: " & e.Error.Message, _
                   vbExclamation, "Import Error")
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Assigns only when the text differs, which avoids redundant label updates on every progress
    ''' tick.
    ''' </summary>
    Private Sub SetLabelText(ByVal L As Label, ByVal Value As String)
        If L.Text <> Value Then
            L.Text = Value
        End If
    End Sub

    'This method is when we receive the updates from the imports and call a method to update the backupworker
    Private Sub R4RealtorImporter_ItemImported(ByVal Sender As Object, ByVal E As System.EventArgs) Handles R4RptImporter.ItemImported
        ' Moves the worker-thread event onto the UI thread, and the percentage of 0 is ignored;
        ' the cast fails if the importer raises any other EventArgs type.
        ImportThreadWorker.ReportProgress(0, CType(E, R4RealtorImporter.ImportedRealtorEventArgs))
    End Sub
End Class

Public Class R4SelectRealtorsDialog
    Inherits DorraNex.Common.Imports.SelectImportersDialogBase


    Sub New()


        ' OnLoad builds file paths by plain concatenation with ImportPath, so the trailing
        ' backslash is required.
        Me.SetR4ImportPath("\SydeLia\DorraNex R4\Master\Realtor\")
        Me.Text = "Select R4 Contacts"


    End Sub

    Public Shared Function Display() As DialogResult
        Dim d As New R4SelectRealtorsDialog
        Return UI.Forms.Display(d)
    End Function

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim f As ImportFileBase
        ' Created before the Try block so that the FileNotFoundException handler can report its
        ' full name.
        Dim ImportFile As New FileInfo(ImportPath & "Realtor.lst")

        'Check to see if the directory and/or file is present and handle them if not found
        Try
            Dim importDirectory As New DirectoryInfo(ImportPath)
            If Not importDirectory.Exists Then
                ' A missing directory or a missing main list is thrown so that it lands in a
                ' specific handler below, which closes the dialog. The referral list is optional
                ' and is skipped silently.
                Throw New DirectoryNotFoundException
            End If
            If Not ImportFile.Exists Then
                Throw New FileNotFoundException
            End If

            f = New ImportFileBase(ImportFile)
            AddToImportList(f)
            Dim importOtherDirectory As New DirectoryInfo(ImportPath & "Other")
            Dim otherImportFile As New FileInfo(importOtherDirectory.FullName & "\referral.lst")

            If importOtherDirectory.Exists AndAlso otherImportFile.Exists Then
                f = New ImportFileBase(otherImportFile)
                AddToImportList(f)
            End If

        Catch ex As DirectoryNotFoundException
            MsgBox("The directory " & ImportPath & " was not found on your system." & vbCrLf & _
            "R4 Realtors Import cannot continue.", vbExclamation, "Directory Not Found")
            Me.Close()
        Catch ex As FileNotFoundException
            MsgBox("The file " & ImportFile.FullName & " was not found on your system. " & vbCrLf & _
            "R4 Realtors Import cannot continue.", vbExclamation, "File Not Found")
            Me.Close()
        Catch ex As Exception
            MsgBox("Exception loading SelectRealtorsDialog " & vbCrLf & "Error: " & ex.Message)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' One log covers every checked file, and ImportResults is read only after all of them have
    ''' run.
    ''' </summary>
    Protected Overrides Sub DoImport()
        ImporterBase.OpenLog("R4RealtorImportLog.txt")
        Dim f As ImportFileBase

        For Each f In GetImportListCheckedItems()
            ' Each call blocks until that file's progress dialog closes, so the files are imported
            ' one at a time.
            R4RealtorImportProgressDialog.Display(f.ImportFile)
        Next
        ImporterBase.CloseLog()


        With ImporterBase.ImportResults
            If .numSevereErrors > 0 Then

                Dim paths() As String
                ' Searches every PATH entry for notepad.exe; the result only decides whether the
                ' user is offered to open the log.
                paths = Split(Environment.GetEnvironmentVariable("PATH"), ";")
                Dim progname As String = "notepad.exe"
                Dim found As Boolean = False
                Dim path As String
                For Each path In paths
                    If File.Exists(path & "\notepad.exe") Then
                        found = True
                    End If
                Next

                If found Then
                    Dim fileparts() As String
                    Dim fname As String
                    fileparts = ImporterBase.LogFileName.Split("\")
                    ' Takes the last backslash-separated segment as the log's short name, so
                    ' Logs\R4RealtorImportLog.txt gives R4RealtorImportLog.txt.
                    fname = fileparts(fileparts.GetUpperBound(0))

                    If MsgBox(String.Format("The import utility has imported {0} contacts with {1} errors and {2} warnings." & vbCrLf & _
                                            "For more information, see {3}." & vbCrLf & _
                                            "Would you like to view {4} now?", _
                                            .numImported.ToString, _
                                            .numSevereErrors.ToString, _
                                            .numWarnings.ToString, _
                                            ImporterBase.LogFileName, _
                                            fname), _
                                            MsgBoxStyle.YesNo Or MsgBoxStyle.Information, _
                                            "Import Complete") = MsgBoxResult.Yes Then

                        Diagnostics.Process.Start("notepad.exe", ImporterBase.LogFileName)
                    End If
                Else
                    MsgBox(String.Format("The import utility has imported {0} contacts with {1} errors and {2} warnings.", _
                                   .numImported.ToString, _
                                   .numSevereErrors.ToString, _
                                   .numWarnings.ToString) & vbCrLf & _
                                   String.Format("For more information, see {0}.", ImporterBase.LogFileName))

                End If
            Else
                ' With no severe errors, the counts and warnings are not shown.
                MsgBox(String.Format("The import utility has finished."), _
                                     MsgBoxStyle.Information, _
                                     "Realtor and Referral Importer")
            End If
        End With

    End Sub

End Class
