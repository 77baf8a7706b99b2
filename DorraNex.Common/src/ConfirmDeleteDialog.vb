' Shows a modal dialog naming an item's type and name, and enables Delete only while the
' confirmation box holds YES; Option Compare Text makes that check case-insensitive.
Option Compare Text
Option Strict On

Public Class ConfirmDeleteDialog

  Public Shared Function Prompt(ByVal ItemToDelete As DorraNex.Common.Objects.IVBaseItem, Optional ByVal ParentForm As Form = Nothing) As DialogResult
    Dim confirmdlg As New ConfirmDeleteDialog(ItemToDelete)
    If ParentForm Is Nothing Then
      Return confirmdlg.ShowDialog
    Else
      Return confirmdlg.ShowDialog(ParentForm)
    End If
  End Function

  ''' <summary>
  ''' Private, so callers must go through Prompt.
  ''' </summary>
  Private Sub New(ByVal ItemToDelete As Objects.IVBaseItem)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call
    Me.ItemToDelete = ItemToDelete

    With ItemToDelete
      Me.lblItemType.Text = String.Format("You are about to delete the following {0}:", .IVTypeName(Enums.IVTypeNameFormatEnum.Singular))
      Me.lblItemToDelete.Text = .Name
    End With

  End Sub

  Public ReadOnly ItemToDelete As Objects.IVBaseItem

  Private Sub tbConfirm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbConfirm.TextChanged
    ' Trim lets surrounding spaces pass, so " yes " enables Delete.
    Me.btnDelete.Enabled = (Me.tbConfirm.Text.Trim = "YES")
  End Sub
End Class
