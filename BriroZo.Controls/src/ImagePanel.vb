''' <summary>
''' While a background image is set, any requested width and height is replaced by the image's size.
''' </summary>
Public Class ImagePanel
    Inherits System.Windows.Forms.Panel

    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As System.Windows.Forms.BoundsSpecified)
        If Me.BackgroundImage IsNot Nothing Then
            With Me.BackgroundImage
                width = .Width
                height = .Height
            End With
        End If
        MyBase.SetBoundsCore(x, y, width, height, specified)
    End Sub

    Protected Overrides Sub OnBackgroundImageChanged(ByVal e As System.EventArgs)
        MyBase.OnBackgroundImageChanged(e)

        'to recalculate
        If Me.BackgroundImage IsNot Nothing Then
            ' The zero width and height are overridden with the image size in SetBoundsCore; the
            ' position stays.
            SetBoundsCore(Me.Left, Me.Top, 0, 0, System.Windows.Forms.BoundsSpecified.Size)
        End If
    End Sub
End Class
