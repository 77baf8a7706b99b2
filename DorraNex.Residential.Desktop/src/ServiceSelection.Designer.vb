Partial Public Class ServiceSelection

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        Me.New(True)
        Me.Form = container.Components()(0)
        CType(Me.Form, System.Windows.Forms.Form).Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

#End Region

End Class
