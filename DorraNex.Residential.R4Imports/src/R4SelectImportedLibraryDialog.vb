' Dialog that lists the R4 libraries found under a fixed import path, lets the user check the ones
' to import and runs each checked library through a progress dialog. OnLoad builds the library
' collection and closes the dialog when the path cannot be read or holds no libraries. DoImport
' wraps all imports in one shared log, then reports the error and warning counts from
' ImporterBase. When severe errors occurred and Notepad is found, it offers to open the log.
Imports BriroZo.Utils
Imports System.Windows.Forms

Public Class R4SelectImportedLibraryDialog
    Inherits Common.Imports.SelectImportersDialogBase

#Region " Class Declarations "
    Private R4Libs As R4LibrariesCollection

    ''' <summary>
    ''' Private, so callers create the dialog through Display, which returns the DialogResult from
    ''' UI.Forms.Display.
    ''' </summary>
    Private Sub New()
        SetR4ImportPath("\SydeLia\DorraNex R4\")
        Me.Text = "Select R4 Libraries"
    End Sub

    Public Shared Function Display() As DialogResult
        Return UI.Forms.Display(New R4SelectImportedLibraryDialog)
    End Function
#End Region

#Region " Control Events / Routines "
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Any exception while building the collection is treated as a missing R4 folder; the
        ' dialog closes and the method returns before R4Libs is used.
        Try
            R4Libs = New R4LibrariesCollection(ImportPath)
        Catch
            MsgBox( _
                  "The DorraNex R4 directory was not found on your system." + ControlChars.NewLine + _
                  "Library import cannot continue.", _
                  MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, _
                  "DorraNex R4 Not Found")
            Me.Close()
            Return
        End Try

        If R4Libs.Count > 0 Then
            For Each [Lib] As R4Library In R4Libs
                AddToImportList([Lib])
            Next
        Else
            MsgBox("No DorraNex R4 libraries were found on your system." + ControlChars.NewLine + _
                   "Library import cannot continue.", _
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, _
                   "R4 Library Importer")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' One log is opened before all checked libraries are imported and closed after them, so their
    ''' messages and counts accumulate together.
    ''' </summary>
    Protected Overrides Sub DoImport()
        Common.Imports.ImporterBase.OpenLog("R4LibraryImportLog.txt")

        For Each import As R4Library In GetImportListCheckedItems()
            R4ImportProgressDialog.Display(import)
        Next

        Common.Imports.ImporterBase.CloseLog()

        Dim results As Common.Imports.ImporterBase.ImportStatus = Common.Imports.ImporterBase.ImportResults
        If results.numSevereErrors > 0 Then
            ' Notepad is offered only when some PATH folder holds notepad.exe; every entry is
            ' checked, even after a hit.
            Dim splitPath() As String = Split(Environment.GetEnvironmentVariable("PATH"), ";")
            Dim notepadFullPath As String = "notepad.exe"
            Dim notepadFound As Boolean = False
            For Each path As String In splitPath
                If System.IO.File.Exists(path & "\notepad.exe") Then
                    notepadFound = True
                End If
            Next
            If notepadFound Then
                ' Keeps the text after the last backslash as the short name in the prompt, e.g.
                ' a\b\R4LibraryImportLog.txt gives R4LibraryImportLog.txt.
                Dim logTempSplit() As String = DorraNex.Common.Imports.ImporterBase.LogFileName.Split("\"c)
                Dim logDisplayTempName As String = logTempSplit(logTempSplit.GetUpperBound(0))
                If MsgBox(String.Format("The import utility has finished with {0} errors and {1} warnings.", results.numSevereErrors.ToString, results.numWarnings.ToString) & _
                          ControlChars.NewLine & String.Format("For more information, see {0}.", DorraNex.Common.Imports.ImporterBase.LogFileName) & _
                          ControlChars.NewLine & String.Format("Would you like to view {0} now?", logDisplayTempName), MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Import Complete") = MsgBoxResult.Yes Then
                    System.Diagnostics.Process.Start("notepad.exe", DorraNex.Common.Imports.ImporterBase.LogFileName)
                End If
            Else
                MsgBox(String.Format("The import utility has finished with {0} errors and {1} warnings.", results.numSevereErrors.ToString, results.numWarnings.ToString) & _
                       ControlChars.NewLine & String.Format("For more information, see {0}.", DorraNex.Common.Imports.ImporterBase.LogFileName))
            End If
        Else
            ' Warnings alone do not change this message; only severe errors lead to the detailed
            ' report.
            MsgBox("The import utility has finished.", MsgBoxStyle.Information, "Library Importer")
        End If
    End Sub

    ''' <summary>
    ''' Sets Cancel before the base handler runs, so Display returns Cancel when the user closes the
    ''' dialog this way.
    ''' </summary>
    Protected Overrides Sub OnCloseClick()
        Me.DialogResult = DialogResult.Cancel
        MyBase.OnCloseClick()
    End Sub
#End Region

End Class
