Partial Class RichTextBoxEx
    Inherits System.Windows.Forms.RichTextBox

    ' members
#Region " Private Component Designer Members "

    Private Components As System.ComponentModel.IContainer

#End Region

#Region " Protected Methods "

    ' creates a component container
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso Not Components Is Nothing Then
            Components.Dispose()
        End If
        MyBase.Dispose(disposing)

    End Sub

#End Region

    ' prepares the Component Designer
#Region " Component Designer Generated Code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

    End Sub

#End Region

End Class
