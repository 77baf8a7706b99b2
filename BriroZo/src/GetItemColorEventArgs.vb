' Event arguments that carry an item and its text; a handler may set Color, which starts as
' Nothing.
Option Strict On

Public Class GetItemColorEventArgs : Inherits EventArgs

    Public ReadOnly Item As Object, Text As Object
    Public Color As Nullable(Of System.Drawing.Color)

    Public Sub New(ByVal Item As Object, ByVal Text As String)
        Me.Item = Item : Me.Text = Text
    End Sub

End Class
