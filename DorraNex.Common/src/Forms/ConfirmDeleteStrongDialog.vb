' Asks for a stronger delete confirmation, where the Delete button is enabled only after the user
' types YES. Prompt rejects a missing row, builds the dialog around it, shows it modally (owned by
' ParentForm when given) and disposes it on return. The constructor resolves the row's collection
' and fills the caption and labels. Clicking Delete marks the row deleted, saves through that
' collection and refreshes bindings, then closes with OK.
Option Compare Text

Imports DorraNex.Common.DAL.Collections

Namespace Forms
Partial Public Class ConfirmDeleteStrongDialog : Inherits Form

    Public Shared Function Prompt(ByVal Items As IVCollectionBase, Optional ByVal NameCol As String = "Name", Optional _
                                  ByVal ParentForm As Form = Nothing) As DialogResult
        ' A missing current row is rejected with NullReferenceException before any dialog is
        ' built.
        If Items.CurrentRow Is Nothing Then Throw New NullReferenceException
        ' Only the row is passed; the constructor looks the collection up again from that row.
        Using DeleteDialog = New ConfirmDeleteStrongDialog(Items.CurrentRow, NameCol)
        If ParentForm Is Nothing Then
            Return DeleteDialog.ShowDialog
        Else
            Return DeleteDialog.ShowDialog(ParentForm)
        End If
        End Using
    End Function

    Public Shared Function Prompt(ByVal CurrentRow As DataRow, Optional ByVal NameCol As String = "Name", Optional _
                                  ByVal ParentForm As Form = Nothing) As DialogResult
        If CurrentRow Is Nothing Then Throw New NullReferenceException
        Using DeleteDialog = New ConfirmDeleteStrongDialog(CurrentRow, NameCol)
        If ParentForm Is Nothing Then
            Return DeleteDialog.ShowDialog
        Else
            Return DeleteDialog.ShowDialog(ParentForm)
        End If
        End Using

    End Function

    Public ReadOnly CurrentRow As DataRow
    Public ReadOnly Items As IVCollectionBase
    Public ReadOnly NameCol As String

    Private Sub New(ByVal CurrentRow As DataRow, ByVal NameCol As String)
        InitializeComponent()
        Me.CurrentRow = CurrentRow
        Items = IVCollectionBase.GetIVCollection(CurrentRow)
        Me.NameCol = NameCol

        Dim TypeName As String = Items.IVTypeName(BriroZo.Enums.NameTypeEnum.Singular)
        Me.Text = String.Format(Me.Text, TypeName)
        Me.lblItemType.Text = String.Format(Me.lblItemType.Text, TypeName)
        Me.lblItemToDelete.Text = CStr(CurrentRow(NameCol))
    End Sub

    Private Sub tbConfirm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbConfirm.TextChanged
        ' Option Compare Text makes this comparison case-insensitive, so " yes " also enables
        ' Delete after trimming.
        btnDelete.Enabled = (tbConfirm.Text.Trim = "YES")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        ' Lets the wait cursor show before the save blocks the UI thread.
        Application.DoEvents()
        Me.CurrentRow.Delete()
        With Items
            .Save()
            .ResetBindings()
        End With
        Cursor = Cursors.Default
        Application.DoEvents()
        ' Setting DialogResult closes the modal dialog and becomes Prompt's return value.
        DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
