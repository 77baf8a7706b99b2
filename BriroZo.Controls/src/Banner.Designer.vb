Partial Class Banner
    Inherits System.Windows.Forms.UserControl

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'Banner
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Dock = System.Windows.Forms.DockStyle.Top
        Me.Name = "Banner"
        Me.Size = New System.Drawing.Size(280, 72)

    End Sub

End Class
