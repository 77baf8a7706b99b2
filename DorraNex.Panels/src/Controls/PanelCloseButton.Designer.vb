Option Compare Text

Namespace Controls
Partial Class PanelCloseButton

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Protected Overloads Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private Sub InitializeComponent()
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Name = "PanelCloseButton"
	End Sub
End Class
End Namespace
