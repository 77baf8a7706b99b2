Partial Class AlsazoPanel
    Inherits System.Windows.Forms.UserControl

    ' members
#Region " Private Component Designer Members "

    Private components As System.ComponentModel.IContainer

#End Region

#Region " Protected Methods "

    ' creates a component container
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Component Designer Generated Code "
    ' prepares the Component Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Name = "AlsazoPanel"
        Me.Size = New System.Drawing.Size(304, 176)
    End Sub

#End Region

End Class
