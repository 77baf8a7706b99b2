' Restores libraries, inspections, system components or inspection history from a restore file
' chosen beforehand. OnLoad keeps the form hidden, reads the file through TransportDesktop and
' fills the checked list with the names it finds. For a single library or inspection, or for
' system components and history, the dialog confirms, restores and closes without ever appearing.
' Otherwise it becomes visible so the user can check names. DoRestore then turns each checked name
' into an ImportInfo and runs RestoreProgressDialog once per entry.
Imports BriroZo
Imports DorraNex.Common.History
Imports DorraNex.Common.History.DAL
Imports DorraNex.Common.Transport
Imports DorraNex.Residential.DAL
Imports DorraNex.Common.DAL
Imports DorraNex.Residential.DAL.LibraryAccess
Imports DorraNex.Residential.DAL.InspectionAccess


Public Class SelectRestoresDialog
    Inherits SelectRestoresDialogBase

#Region " Class Members "

    ''' <summary>
    ''' Set once in the constructor; selects the load, confirm and restore path used everywhere
    ''' below.
    ''' </summary>
    Private _importType As ImportTypeEnum
    ''' <summary>
    ''' Display labels for messages and the title; both stay Nothing if the enum value is not one of
    ''' the four handled cases.
    ''' </summary>
    Private _importTypeSingularStr As String
    Private _importTypePluralStr As String
    ''' <summary>
    ''' Names read from the restore file in OnLoad; unset before OnLoad runs.
    ''' </summary>
    Private _importNames() As String
    Private _restoreFileName As String
    Private _suppressConfirmation As Boolean = False

#End Region 'Class Members

#Region " Constructors "

    ''' <summary>
    ''' Private, so instances are created only through Display.
    ''' </summary>
    Private Sub New(ByVal impType As ImportTypeEnum, ByVal restoreFileName As String, ByVal suppressConfirmation As Boolean)
        MyBase.New()

        _importType = impType
        _restoreFileName = restoreFileName
        _suppressConfirmation = suppressConfirmation

        Select Case _importType
            Case ImportTypeEnum.Library
                _importTypeSingularStr = "Library"
                _importTypePluralStr = "Libraries"
            Case ImportTypeEnum.Inspection
                _importTypeSingularStr = "Inspection"
                _importTypePluralStr = "Inspections"
            Case ImportTypeEnum.SystemComponent
                _importTypeSingularStr = "System Component"
                _importTypePluralStr = "System Components"
            Case ImportTypeEnum.History
                _importTypeSingularStr = "History"
                _importTypePluralStr = "Histories"
        End Select

        Me.Text = String.Format("Select {0} to Restore", _importTypeSingularStr)

    End Sub

#End Region 'Constructors

#Region " Methods "

    ''' <summary>
    ''' Builds the dialog and returns the result reported by the BriroZo form helper, so callers get
    ''' Cancel when the user declines or closes.
    ''' </summary>
    Public Shared Function Display(ByVal impType As ImportTypeEnum, ByVal restoreFileName As String, ByVal suppressConfirmation As Boolean) As DialogResult
        Dim form As New SelectRestoresDialog(impType, restoreFileName, suppressConfirmation)

        Return BriroZo.Utils.UI.Forms.Display(form)
    End Function

    ''' <summary>
    ''' Hiding the form first lets the single-item and system or history paths restore and close
    ''' without the list flashing on screen.
    ''' </summary>
    Protected Overloads Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        Me.Visible = False

        Dim transDesktop As New TransportDesktop

        Select Case _importType
            Case ImportTypeEnum.Library
                transDesktop.LoadLibraryFromFile(_restoreFileName)
                _importNames = transDesktop.GetLibraryNames()
                LoadForLibrariesOrInspections()

            Case ImportTypeEnum.Inspection
                transDesktop.LoadInspectionFromFile(_restoreFileName)
                _importNames = transDesktop.GetInspectionNames()
                LoadForLibrariesOrInspections()

            Case ImportTypeEnum.SystemComponent
                transDesktop.LoadSystemTypesFromFile(_restoreFileName)
                _importNames = transDesktop.GetSystemTypeNames()
                LoadForSystemOrHistory("System Files")

            Case ImportTypeEnum.History
                transDesktop.LoadHistoryFromFile(_restoreFileName)
                _importNames = transDesktop.GetHistoryNames()
                LoadForSystemOrHistory("Inspection History")

            ' Any other type only shows a message; nothing is loaded.
            Case Else
                MsgBox("Unrecognized import type, SelectRestoresDialog.vb::OnLoad()")
        End Select

        transDesktop = Nothing
    End Sub

    ''' <summary>
    ''' Picks the path from the number of names found. With one name it restores directly, asking
    ''' first unless confirmation is suppressed, then closes. With two or more, for example three
    ''' libraries, it shows the list.
    ''' </summary>
    Private Sub LoadForLibrariesOrInspections()
        ValidateImportNames()
        ' ValidateImportNames has already shown the message and requested the close, but Close
        ' does not stop execution, so the method must return here.
        If _importNames.Length = 0 Then Return
        AddImportNamesToList()

        If _importNames.Length = 1 Then
            If _suppressConfirmation Then
                SingleRestore()
            Else
                If MsgBox(String.Format("Are you sure you want to restore the {0} '{1}'?", _importTypeSingularStr, _importNames(0).ToString()), MsgBoxStyle.YesNo, "Confirm Restore") = MsgBoxResult.Yes Then
                    SingleRestore()
                Else
                    Me.DialogResult = DialogResult.Cancel
                End If
            End If
            ' Runs both after a restore and after a No answer; only the No answer sets Cancel.
            Me.Close()
        Else
            Me.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Always asks, even when confirmation is suppressed, and restores everything rather than
    ''' showing the list. The list is filled before RestoreAll runs.
    ''' </summary>
    Private Sub LoadForSystemOrHistory(ByVal restoreName As String)
        ValidateImportNames()
        If _importNames.Length = 0 Then Return
        AddImportNamesToList()

        If MsgBox(String.Format("Are you sure you want to restore {0}'?", restoreName), MsgBoxStyle.YesNo, "Confirm Restore") = MsgBoxResult.Yes Then
            RestoreAll()
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reports an empty restore file using the plural label and requests the form to close.
    ''' </summary>
    Private Sub ValidateImportNames()
        If _importNames.Length = 0 Then
            MsgBox(String.Format("No {0} found in restore file.  Please select another file.", _importTypePluralStr), MsgBoxStyle.Exclamation, String.Format("Restore {0}", _importTypePluralStr))
            Me.Close()
        End If
    End Sub

    Private Sub AddImportNamesToList()
        For Each importName As String In _importNames
            AddToImportList(importName)
        Next
    End Sub

    ''' <summary>
    ''' The array is sized from the checked items, so two checked names give importInfos(0) and
    ''' importInfos(1). The matching existing collection is loaded only for library, inspection or
    ''' history restores, because system components always go to the action dialog.
    ''' </summary>
    Protected Overloads Overrides Sub DoRestore()
        Dim i As Integer
        Dim restoreName As String
        Dim restoreCount As Integer = GetImportListCheckedItems().Count
        Dim importInfos(restoreCount - 1) As ImportInfo
        Dim importInfosIndex As Integer = 0
        Dim libraries As New LibrariesCollection()
        Dim inspections As New InspectionsCollection()
        Dim importHistories As New InspectionHistoryCollection()

        Select Case _importType
            Case ImportTypeEnum.Library
                libraries.Load(True)
            Case ImportTypeEnum.Inspection
                inspections.Load(True)
            Case ImportTypeEnum.History
                importHistories.Load(True)
        End Select

        ' For libraries and inspections, a name not found in the database becomes a plain insert.
        ' A name that already exists opens RestoreActionDialogBase so the user chooses how to
        ' handle it.
        For Each restoreName In GetImportListCheckedItems()
            Select Case _importType
                Case ImportTypeEnum.Library
                    If libraries.FindRow("Name", restoreName) Is Nothing Then
                        importInfos(importInfosIndex).InitInsertNew(restoreName, ImportTypeEnum.Library)
                    Else
                        importInfos(importInfosIndex) = RestoreActionDialogBase.Display(_importType, restoreName, True)
                    End If
                Case ImportTypeEnum.Inspection
                    If inspections.FindRow("Name", restoreName) Is Nothing Then
                        importInfos(importInfosIndex).InitInsertNew(restoreName, ImportTypeEnum.Inspection)
                    Else
                        importInfos(importInfosIndex) = RestoreActionDialogBase.Display(_importType, restoreName, True)
                    End If
                Case ImportTypeEnum.SystemComponent
                    importInfos(importInfosIndex) = RestoreActionDialogBase.Display(_importType, restoreName, False)
                Case ImportTypeEnum.History
                    ' Existing history rows mean the restore updates the one "InspectionHistory"
                    ' target without a space check. An empty table means a new insert.
                    If importHistories.DataTable.Rows.Count > 0 Then
                        importInfos(importInfosIndex).ImportAction = ImportActionEnum.UpdateNoSpaceCheck
                        importInfos(importInfosIndex).ImportType = ImportTypeEnum.History
                        importInfos(importInfosIndex).OldName = "InspectionHistory"
                        importInfos(importInfosIndex).NewName = Nothing
                    Else
                        importInfos(importInfosIndex).InitInsertNew(restoreName, ImportTypeEnum.History)
                    End If
            End Select
            importInfosIndex += 1
        Next

        ' An entry whose old and new names are both Nothing counts as cancelled and is skipped.
        ' DialogResult ends up holding the result of the last entry processed.
        For i = 0 To restoreCount - 1
            If importInfos(i).OldName Is Nothing And importInfos(i).NewName Is Nothing Then
                Me.DialogResult = DialogResult.Cancel
            Else
                Me.DialogResult = RestoreProgressDialog.Display(_restoreFileName, importInfos(i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Marks the dialog cancelled before the base class handles the close.
    ''' </summary>
    Protected Overloads Overrides Sub OnCloseClick()
        Me.DialogResult = DialogResult.Cancel
        MyBase.OnCloseClick()
    End Sub

#End Region 'Methods

End Class
