' Event arguments that carry text; a handler may set Color, which starts as Nothing.
Option Strict On

Public Class GetTextColorEventArgs : Inherits EventArgs

    Public ReadOnly Text As String
    Public Color As Nullable(Of System.Drawing.Color)

    Public Sub New(ByVal Text As Object)
        Me.Text = CStr(Text)
    End Sub

End Class
