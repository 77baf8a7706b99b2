Namespace Controls
Partial Public Class InfoProvider

    ''' <summary>Places the icon, at its own size, in the client area as ImageAlign says.</summary>
    Private Sub UpdateImageRect()
        If Image Is Nothing Then
            ImageRect = Rectangle.Empty
        Else
            Dim Client As Rectangle = ClientRectangle, Sz As Size = Image.Size
            Dim X As Integer = Client.Left, Y As Integer = Client.Top
            Select Case ImageAlign
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    X += (Client.Width - Sz.Width) \ 2
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    X += Client.Width - Sz.Width
            End Select
            Select Case ImageAlign
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                    Y += (Client.Height - Sz.Height) \ 2
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    Y += Client.Height - Sz.Height
            End Select
            ImageRect = New Rectangle(New Point(X, Y), Sz)
        End If
        Invalidate()
    End Sub

End Class
End Namespace
