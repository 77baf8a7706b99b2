' Asks whether a saved item should also update a library, unless the user option has turned this
' prompt off. Prompt shows the dialog, maps a Yes result to UpdateLibrary and writes the checkbox
' state back into the option for later calls.
Namespace Forms
Partial Public Class UpdateLibraryDialog

    Enum PromptResultEnum
        UpdateLibrary = -1
        DoNotUpdateLibrary = 0
    End Enum


    Public Shared Function Prompt( _
       ByVal LibraryName As String, _
       ByVal ItemSaved As String, _
       Optional ByVal ParentForm As Form = Nothing _
       ) As PromptResultEnum
        If Not UserOptions.PromptToUpdateLibrary Then Return PromptResultEnum.DoNotUpdateLibrary
        Dim uld As New UpdateLibraryDialog(LibraryName, ItemSaved)
        Dim res As MsgBoxResult = BriroZo.Forms.Display(uld, ParentForm)
        If res = MsgBoxResult.Yes Then
            Prompt = PromptResultEnum.UpdateLibrary
        Else
            Prompt = PromptResultEnum.DoNotUpdateLibrary
        End If
        UserOptions.PromptToUpdateLibrary = Not uld.chkNoPrompt.Checked
        uld.Dispose()
    End Function

    Public Sub New(ByVal LibraryName As String, ByVal ItemSaved As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Static FormText As String = Me.Text
        ' Static keeps the first instance's designer texts as format templates. The title uses {0}
        ' as the library name, and the label uses {0} as a line break, {1} as the item and {2} as
        ' the library.
        Static PromptText As String = Me.lblPrompt.Text
        Me.Text = String.Format(FormText, LibraryName)
        Me.lblPrompt.Text = String.Format(PromptText, vbCrLf, ItemSaved, LibraryName)
    End Sub

    Private Sub chkNoPrompt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoPrompt.CheckedChanged
        ' Ticking the box disables Yes, so opting out of future prompts can't also confirm this
        ' update.
        btnYes.Enabled = Not chkNoPrompt.Checked
    End Sub
End Class
End Namespace
