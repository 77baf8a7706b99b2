' Modal restore dialog that asks how a transported item should be imported and returns the choice
' as an ImportInfo. Display builds the form through the typed constructor, which fills OldName,
' ImportType and the captions, then shows it. Each radio button's CheckedChanged handler records
' an ImportAction and shows or hides the new-name fields. The Continue click checks the choice and
' closes with OK, after which Display returns _importInfo.
Imports BriroZo.Common.Data.Entities
Imports BriroZo.Utils.UI
Imports BriroZo.Utils.UI.Extensions

Public Class RestoreActionDialogBase

    ''' <summary>
    ''' Built up across the constructor and the handlers; Display reads it only after an OK result.
    ''' </summary>
    Public _importInfo As ImportInfo
    Private _transportTypeStr As String = String.Empty

#Region "Methods"

    Public Shared Function Display(ByVal type As ImportTypeEnum, ByVal transportItemName As String, ByVal showRestoreNewName As Boolean) As ImportInfo
        Dim confirmation = New RestoreActionDialogBase(type, transportItemName)
        ' When the flag is False, the option keeps its designer visibility.
        If showRestoreNewName Then
            confirmation.rdbtnRestoreNewName.Visible = True
        End If

        Dim result As DialogResult = BriroZo.Utils.UI.Forms.Display(confirmation)

        If result = DialogResult.OK Then
            Return confirmation._importInfo
        Else
            ' Cancel or closing the window returns a default ImportInfo, not the partly filled
            ' one.
            Return New ImportInfo
        End If
    End Function

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal type As ImportTypeEnum, ByVal transportItemName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _importInfo.OldName = transportItemName
        ' NewName stays Nothing unless the rename option is confirmed with a non-blank name.
        _importInfo.NewName = Nothing
        _importInfo.ImportType = type

        With Me
            Select Case type
                Case ImportTypeEnum.Libraries
                    _transportTypeStr = "Library"
                    ' The Tag holds a format string: for Libraries with item "Pumps", {0} becomes
                    ' "Library" and {1} becomes "Pumps".
                    .Label1.Text = String.Format(Label1.Tag, _transportTypeStr, transportItemName)
                Case ImportTypeEnum.Inspections
                    _transportTypeStr = "Inspection"
                    .Label1.Text = String.Format(Label1.Tag, _transportTypeStr, transportItemName)
                Case ImportTypeEnum.System
                    _transportTypeStr = "System Files"
                    ' The System case shows no item line, so the label is cleared.
                    .Label1.Text = Nothing
            End Select
            ' Each option caption comes from its Tag, with {0} replaced by the type word chosen
            ' above. A type outside the three cases leaves that word empty.
            .rdbtnReplace.Text = String.Format(rdbtnReplace.Tag, _transportTypeStr)
            .rdbtnMerge.Text = String.Format(rdbtnMerge.Tag, _transportTypeStr)
            .rdbtnRestoreNewName.Text = String.Format(rdbtnRestoreNewName.Tag, _transportTypeStr)
            .lblNewName.Text = String.Format(lblNewName.Tag, _transportTypeStr)
        End With
    End Sub

#Region "UI"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _importInfo = New ImportInfo
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        ' If no option is checked, none of these branches runs and the dialog stays open.
        If rdbtnReplace.Checked Then
            Dim msg = "This option will delete your existing changes.  Are you sure you want to replace?"
            'Insert a confirmation
            Dim answer = MsgBox(msg, MsgBoxStyle.YesNo, "Replace Restore")
            ' Answering No leaves the dialog open so another option can be picked.
            If answer = MsgBoxResult.Yes Then
                DialogResult = DialogResult.OK
                Close()
            End If
        ElseIf rdbtnMerge.Checked Then
            DialogResult = DialogResult.OK
            Close()
        ElseIf rdbtnRestoreNewName.Checked Then
            ' Trimming first means a name made only of spaces is rejected like an empty one.
            If tbNewName.Text.Trim.Length = 0 Then
                MsgBox(String.Format("You must give a new name for the restored {0}", _transportTypeStr), MsgBoxStyle.Exclamation, "Restore New Name Required")
            Else
                _importInfo.NewName = tbNewName.Text.Trim
                DialogResult = DialogResult.OK
                Close()
            End If
        End If
    End Sub

    Private Sub rdbtnReplace_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbtnReplace.CheckedChanged
        If rdbtnReplace.Checked Then
            lblNewName.Visible = False
            tbNewName.Visible = False
            ' ImportAction is set only when a button becomes checked, so it reflects the last
            ' selection made.
            _importInfo.ImportAction = ImportActionEnum.Merge_AddUpdateDelete
        End If
    End Sub

    Private Sub rdbtnMerge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbtnMerge.CheckedChanged
        If rdbtnMerge.Checked Then
            lblNewName.Visible = False
            tbNewName.Visible = False
            _importInfo.ImportAction = ImportActionEnum.Merge_AddAndUpdateOnly
        End If
    End Sub

    Private Sub rdbtnRestoreNewName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbtnRestoreNewName.CheckedChanged
        If rdbtnRestoreNewName.Checked Then
            ' The name fields are shown only for this option, and the Continue click reads
            ' tbNewName only in this case.
            lblNewName.Visible = True
            tbNewName.Visible = True
            _importInfo.ImportAction = ImportActionEnum.InsertNew_Rename
        End If
    End Sub

#End Region

End Class
