Imports System.Windows.Forms

Namespace Forms
Public Class InputBoxEx

#Region "Public Members"

    ''' <param name="ThrowOnCancel">True raises an Exception on Cancel instead of returning Nothing, as the
    ''' old top-level InputBoxEx (out of the build) did for its callers.</param>
    Public Shared Function Display(ByVal Title As String, ByVal Prompt As String, ByVal DefaultValue As String, Optional ByVal ThrowOnCancel As Boolean = False) As String
        Using I As New InputBoxEx
        With I
            .Text = Title
            .lblPrompt.Text = Prompt
            .tbValue.Text = DefaultValue
        End With
        ' Cancel returns Nothing, while OK with a blank box returns an empty string, so callers
        ' can tell them apart. OK text is trimmed.
        If I.ShowDialog(Form.ActiveForm) = DialogResult.Cancel Then
            If ThrowOnCancel Then Throw New Exception("Dialog was cancelled")
            Return Nothing
        Else
            Return I.tbValue.Text.Trim
        End If
        End Using
    End Function

#End Region

#Region "Constructors"

    Private Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

End Class
End Namespace
