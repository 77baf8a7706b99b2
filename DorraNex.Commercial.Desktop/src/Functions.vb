' Drives three user actions: adding a building, and copying or amending an inspection under a new
' name. Each one first asks for a name in a loop until the name is not already in use, or until
' the user gives up. Copy and amend store their inputs in shared fields and show a modal
' ProgressDialog. The dialog's DialogLaunch handler starts InspectionCopier.Copy or
' InspectionCopier.Amend, which sends progress and completion callbacks back. The completion
' callback stores the result and closes the dialog, so the calling method can return it.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.IO

Imports DorraNex.Commercial.Objects


Public Class Functions

    Private Sub New()
    End Sub

#Region "Add Building Functions"

''' <summary>
''' Returns the new building, or Nothing when the user leaves the name empty or declines to retry
''' after a name clash.
''' </summary>
Public Shared Function AddBuilding(ByVal BuildingsCollection As BuildingsCollection, Optional ByVal NewPosition As Integer = 0) As Building

    Dim NewBldgName As String
    Dim Answer As MsgBoxResult

    Do
        NewBldgName = InputBox("Please enter a name for the new building:", "New Building Name", NewBldgName).Trim
        ' Trim makes a name of only spaces count as empty; pressing Cancel on the InputBox also
        ' gives an empty string, so both end the function with Nothing.
        If NewBldgName.Length = 0 Then Exit Function
        ' A result of -1 means no existing building has this name, so the building is added at
        ' NewPosition, which defaults to 0.
        If BuildingsCollection.FindIndexByName(NewBldgName) = -1 Then
            ' Name is available
            Return BuildingsCollection.Add(NewBldgName, NewPosition)
        Else
            Answer = MsgBox("The name you have chosen is already in use." & _
                            ControlChars.CrLf & ControlChars.CrLf & _
                            "Would you like to try again?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Name In Use")
            If Answer = MsgBoxResult.No Then Exit Function
        End If
    Loop While True
End Function

#End Region


#Region "Copy Inspection Functions"

''' <summary>
''' These fields carry state from CopyInspection or AmendInspection to the dialog's event handlers,
''' because the work starts inside the DialogLaunch handler and receives no arguments. Since the
''' fields are shared, only one copy or amendment can run at a time.
''' </summary>
Private Shared Is_Copy_Mode As Boolean
Private Shared WithEvents _DlgStat As ProgressDialog
Private Shared _NewName As String
Private Shared _Inspection As Inspection
Private Shared _NewPosition As Integer
Private Shared _NewInspection As Inspection

''' <summary>
''' Returns the copied inspection, or Nothing if the user cancels at the name prompt.
''' </summary>
Public Shared Function CopyInspection(ByVal [Inspection] As Inspection, Optional ByVal NewPosition As Integer = -1, Optional ByVal Parent As Windows.Forms.Form = Nothing) As Inspection

    Dim Question As String
    Dim Answer As MsgBoxResult

    Is_Copy_Mode = True
    _NewPosition = NewPosition
    _Inspection = [Inspection]
    Question = "The name you have chosen is already in use." & ControlChars.CrLf & ControlChars.CrLf & _
                   "Would you like to try again?"

    Do
        _NewName = InputBox("Please enter a name for the new Inspection:", "New Inspection Name", "").Trim()
        If _NewName.Length = 0 Then Exit Function
        If Globals.MainInspectionsCollection.FindIndexByName(_NewName) = -1 Then Exit Do
        Answer = MsgBox(Question, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Name In Use")
        If Answer = MsgBoxResult.No Then Exit Function
    Loop

    ' Show the progress dialog; the copy starts when it is launched
    _DlgStat = New ProgressDialog
    ' The completion handler sets _DlgStat to Nothing while ShowDialog is still open, so this
    ' local reference is what keeps the dialog reachable for Dispose.
    Dim Dlg As ProgressDialog = _DlgStat
    With _DlgStat
        .Text = "Copy Inspection Progress"
    End With
    ' Blocks until CopyCompleteHanlder closes the dialog; the copy itself is started by
    ' _DlgStat_DialogLaunch.
    Dlg.ShowDialog(Parent)
    Dlg.Dispose()
    ' Force the form to be repainted
    System.Windows.Forms.Application.DoEvents() ' required
    Return _NewInspection

End Function

''' <summary>
''' Maximum is set before Value because a ProgressBar throws when Value exceeds Maximum. With
''' FileIndex 3 and TotalFiles 10, the label reads "Copying file 3 of 10..." and the bar stands at 3
''' of 10.
''' </summary>
Private Shared Sub CopyUpdateHandler(ByVal args As InspectionCopier.UpdateEventArgs)

    With _DlgStat
        .StatusMessage = String.Format("Copying file {0} of {1}...", args.FileIndex, args.TotalFiles)
        .ProgessBarMaximum = args.TotalFiles
        .ProgressBarValue = args.FileIndex
    End With
    ' Force the form to be repainted
    Windows.Forms.Application.DoEvents() ' required

End Sub

''' <summary>
''' Runs when the copier finishes; the stored inspection becomes CopyInspection's return value once
''' ShowDialog returns.
''' </summary>
Private Shared Sub CopyCompleteHanlder(ByVal args As InspectionCopier.CompleteEventArgs)

    ' Return the new Inspection
    _NewInspection = args.Inspection
    ' Close the progress dialog
    _DlgStat.Close()
    _DlgStat = Nothing

End Sub

#End Region

#Region "Amend Inspection Functions"

Public Shared Function AmendInspection(ByVal [Inspection] As Inspection, Optional ByVal NewPosition As Integer = -1, Optional ByVal Parent As Windows.Forms.Form = Nothing) As Inspection

    Dim Question As String
    Dim Answer As MsgBoxResult

    Is_Copy_Mode = False
    _Inspection = [Inspection]
    _NewPosition = NewPosition

    Question = "The name you have chosen is already in use." & ControlChars.CrLf & ControlChars.CrLf & _
                   "Would you like to try again?"

    Do
        ' The prompt is pre-filled from the source, so an inspection named "Roof" suggests "Roof -
        ' Amended".
        _NewName = InputBox("Please enter a name for the new Inspection:", "New Inspection Name", [Inspection].Name & " - Amended").Trim()
        If _NewName.Length = 0 Then Exit Function
        If Globals.MainInspectionsCollection.FindIndexByName(_NewName) = -1 Then Exit Do
        Answer = MsgBox(Question, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Name In Use")
        If Answer = MsgBoxResult.No Then Exit Function
    Loop
    ' Show the progress dialog; the amendment starts when it is launched
    _DlgStat = New ProgressDialog
    Dim Dlg As ProgressDialog = _DlgStat
    With _DlgStat
        .Text = "Amend Inspection Progress"
    End With
    Dlg.ShowDialog(Parent)
    Dlg.Dispose()
    ' Force the form to be repainted
    System.Windows.Forms.Application.DoEvents() ' required
    Return _NewInspection

End Function

Private Shared Sub AmendUpdateHandler(ByVal args As InspectionCopier.UpdateEventArgs)

    With _DlgStat
        ' An update with Info set reports a file copy; without Info it reports a selection-update
        ' step.
        If Not args.Info Is Nothing Then
            ' Copying a file...
            .StatusMessage = String.Format("copying file {0} of {1}...", args.FileIndex, args.TotalFiles)
            .ProgessBarMaximum = args.TotalFiles
            .ProgressBarValue = args.FileIndex
        Else
            ' Updating Selections...
            .StatusMessage = "Updating Selections..."
            ' AdvanceProgressBar resets the bar to 0 once it reaches Maximum, so selection steps
            ' keep the bar cycling instead of stopping full.
            .AdvanceProgressBar(1)
        End If
    End With
    ' Force the form to be repainted
    Windows.Forms.Application.DoEvents() ' required

End Sub

Private Shared Sub AmendCompleteHanlder(ByVal args As InspectionCopier.CompleteEventArgs)

    ' Return the new Inspection
    _NewInspection = args.Inspection
    ' Close the progress dialog
    _DlgStat.Close()
    _DlgStat = Nothing

End Sub

''' <summary>
''' The dialog raises this once, on its first activation. DoEvents lets it finish painting before
''' the long work begins, and Is_Copy_Mode picks between copying and amending.
''' </summary>
Private Shared Sub _DlgStat_DialogLaunch(ByVal sender As DorraNex.Commercial.Desktop.ProgressDialog, ByVal e As System.EventArgs) Handles _DlgStat.DialogLaunch

    System.Windows.Forms.Application.DoEvents()
    If Is_Copy_Mode Then
        InspectionCopier.Copy(_NewName, _Inspection, _NewPosition, AddressOf CopyUpdateHandler, AddressOf CopyCompleteHanlder)

    Else
        InspectionCopier.Amend(_NewName, _Inspection, _NewPosition, AddressOf AmendUpdateHandler, AddressOf AmendCompleteHanlder)
    End If
End Sub

#End Region


End Class
