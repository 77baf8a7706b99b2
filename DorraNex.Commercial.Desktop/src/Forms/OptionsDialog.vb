' Shows the user's library-update prompt setting in a checkbox when the form loads, and on save
' writes it back to the shared user options and sets the dialog result to OK.
Option Compare Text

Imports BriroZo
Imports DorraNex.Common
Imports DorraNex.Common.Objects

Namespace Forms
Public Class OptionsDialog
    Inherits Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' The constructor is private, so callers get the dialog only through this method, which
    ''' creates a fresh instance each time.
    ''' </summary>
    Overloads Shared Function Display(Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim DLG As New OptionsDialog
        Display = BriroZo.Forms.Display(DLG, ParentForm)
    End Function

    Private Sub New()
        MyBase.new()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Protected Overloads Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        With Common.Globals.UserOptions()
            Me.chkPromptToUpdateLibrary.Checked = .PromptToUpdateLibrary
        End With
    End Sub

    Public Sub Save()
        With DorraNex.Common.Globals.UserOptions()
            ' Set option values while AutoSave is off, then turn it back on before the single
            ' explicit Save call; add new options between these lines.
            .AutoSave = False
            .PromptToUpdateLibrary = Me.chkPromptToUpdateLibrary.Checked
            .AutoSave = True
            .Save()
        End With
        DialogResult = DialogResult.OK
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub
End Class
End Namespace
