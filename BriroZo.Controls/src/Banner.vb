'-------------------------------------------------------------------------
' The purpose of this custom control is to easily provide a banner image
' that acts as a header in the user control it is placed onto.  The control
' would be in a designated column and row of the TableLayoutPanel control
' so that it has the requisite dimensions and characteristics.  Additional
' custom controls can then be placed into other rows and columns of the
' TLP control to create the final look of the parent control.
' The BackgroundImage is drawn at its own size, and the height of the
' control follows the height of the image.
' If the image is too big to fit, you can simply resize the original
' image in Publisher to be about 10% larger than the container control, 
' and use the needed height (50px., say) and scale the width to fit.
'-------------------------------------------------------------------------
Imports System.ComponentModel

<Designer("System.Windows.Forms.Design.ParentControlDesigner, System.Design", GetType(System.ComponentModel.Design.IDesigner))> _
Public Class Banner

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Adjust Size to Image"
    ''' <summary>
    ''' While an image is set, any requested height is replaced by the image height.
    ''' </summary>
    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, _
                ByVal width As Integer, ByVal height As Integer, _
                ByVal specified As System.Windows.Forms.BoundsSpecified)
        If Me.BackgroundImage Is Nothing = False Then
            height = Me.BackgroundImage.Height
        End If
        MyBase.SetBoundsCore(x, y, width, height, specified)
    End Sub
#End Region

#Region "Background Image Interface"

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        If Me.BackgroundImage Is Nothing Then
            MyBase.OnPaintBackground(e)
        Else
            g.Clear(Me.BackColor)
            ' Drawn once from the top-left corner at the image's own size, neither stretched
            ' nor tiled; BackColor fills the rest.
            g.DrawImage(Me.BackgroundImage, 0, 0, Me.BackgroundImage.Width, Me.BackgroundImage.Height)
        End If
        g = Nothing
    End Sub
    Protected Overrides Sub OnBackgroundImageChanged(ByVal e As System.EventArgs)
        MyBase.OnBackgroundImageChanged(e)
        If Me.BackgroundImage Is Nothing = False Then
            ' Goes through the override above so the height follows the new image.
            SetBoundsCore(Me.Left, Me.Top, Me.Width, Me.Height, BoundsSpecified.Width Or BoundsSpecified.Height)
        End If
    End Sub

#End Region


End Class
