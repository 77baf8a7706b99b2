Partial Class CheckedListBoxEx
    Inherits System.Windows.Forms.CheckedListBox

    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'IVCheckedListBox
        '
        Me.Name = "IVCheckedListBox"
        Me.Size = New System.Drawing.Size(500, 270)

    End Sub

End Class
