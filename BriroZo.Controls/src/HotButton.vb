''' <summary>
''' A button that restyles itself through HotButtonManager.UpdateButton when created and each time
''' its Enabled state changes.
''' </summary>
Public Class HotButton
    Inherits System.Windows.Forms.Button
    Public Sub New()
        MyBase.New()

        HotButtonManager.UpdateButton(Me)
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        MyBase.OnEnabledChanged(e)

        HotButtonManager.UpdateButton(Me)
    End Sub
End Class
