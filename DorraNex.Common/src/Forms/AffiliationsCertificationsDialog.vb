Imports BriroZo

Namespace Forms
Public Class AffiliationsCertificationsDialog

#Region " Public Methods "
  Public Shared Function Display(ByVal ParentForm As Form) As DialogResult
    Return Utils.UI.Forms.Display(New AffiliationsCertificationsDialog, ParentForm)
  End Function
#End Region

#Region " Event Handlers "
  Private Sub btnClose_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles btnClose.Click
    ' If Save returns False, the dialog stays open so the user can correct the entry.
    If MainEditor.Save Then
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()
    End If
  End Sub
#End Region
End Class
End Namespace
