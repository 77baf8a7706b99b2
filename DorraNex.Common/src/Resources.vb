''' <summary>
''' Shared access to embedded images, with private constructors blocking instantiation; the nested
''' Images class returns the checked and unchecked node checkbox images from the project resources.
''' </summary>
Public Class Resources

    Private Sub New()
    End Sub

    Public Class Images

        Private Sub New()
        End Sub

        Public Shared Function Node_CheckboxChecked() As System.Drawing.Image
            Return My.Resources.Node_CheckboxChecked
        End Function

        Public Shared Function Node_CheckboxUnchecked() As System.Drawing.Image
            Return My.Resources.Node_CheckboxUnchecked
        End Function
    End Class
End Class
