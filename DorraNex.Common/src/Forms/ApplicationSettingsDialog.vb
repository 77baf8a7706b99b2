' Settings dialog whose Display method returns nothing. Closing it always reports Ignore.
Imports BriroZo

Namespace Forms
Public Class ApplicationSettingsDialog

#Region " Public Methods "
  Public Shared Sub Display(ByVal ParentForm As Form)
    Utils.UI.Forms.Display(New ApplicationSettingsDialog, ParentForm)
  End Sub
#End Region

#Region " Event Handlers "
  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    ' Ignore rather than OK, so no caller result signals that settings were accepted.
    Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
    Me.Close()
  End Sub
#End Region
End Class
End Namespace
