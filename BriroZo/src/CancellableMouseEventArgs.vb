' Mouse event arguments that copy another event's button, clicks, position and wheel delta, plus a
' writable Cancelled flag.
Option Strict On

Imports System.Windows.Forms

Public Class CancellableMouseEventArgs : Inherits MouseEventArgs

    Public Cancelled As Boolean = False

    Public Sub New(ByVal e As MouseEventArgs)
        MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
    End Sub

End Class
