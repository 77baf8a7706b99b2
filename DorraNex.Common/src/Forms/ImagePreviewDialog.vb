Option Explicit On
Option Strict On
Option Infer On

Imports System.Drawing
Imports System.Windows.Forms
Imports BriroZo.Utils.UI

Namespace Forms
Public Class ImagePreviewDialog

    Public Shared Function Display(ByVal Image As Image, ByVal Caption As String, Optional ByVal ParentForm As Form = Nothing) As DialogResult

        Dim Dialog As New ImagePreviewDialog(Image, Caption)
        Return BriroZo.Utils.UI.Forms.Display(Dialog, ParentForm)

    End Function


    ''' <summary>
    ''' Callers go through Display, which builds the dialog from an image and caption.
    ''' </summary>
    Private Sub New(ByVal Image As Drawing.Image, ByVal Caption As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainPictureBox.Image = Image
        ' This replaces the designer's placeholder caption "Label1".
        CaptionLabel.Text = Caption

    End Sub

End Class
End Namespace
