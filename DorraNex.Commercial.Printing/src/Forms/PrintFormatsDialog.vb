Namespace Forms
Public Class PrintFormatsDialog

  Public Shared Shadows Function Display(Optional ByVal ParentForm As System.Windows.Forms.Form = Nothing) As System.Windows.Forms.DialogResult
    Using Dialog As New PrintFormatsDialog
      Return BriroZo.Forms.Display(Dialog, ParentForm)
    End Using
  End Function

  ''' <summary>
  ''' Private, so instances are only created through Display.
  ''' </summary>
  Private Sub New()

    '
    ' Required for Windows Form Designer support
    '
    InitializeComponent()

  End Sub

  Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
    ' Setting DialogResult closes the modal dialog, returning OK to the caller.
    Me.DialogResult = DialogResult.OK
  End Sub

End Class
End Namespace
