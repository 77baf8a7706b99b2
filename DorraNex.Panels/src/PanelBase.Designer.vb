Option Compare Text

Partial Class PanelBase
#Region " Component Designer generated code "

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> private Sub InitializeComponent()
		' 
		' PanelBase
		' 
		Me.Name = "PanelBase"
		Me.Size = New System.Drawing.Size(232, 158)

	End Sub

#End Region
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		'Notify it's owner that it's going away
		If Not Me.PanelManagerForm Is Nothing Then
			If Me.PreviousPanel IsNot Nothing Then
				Me.PanelManagerForm.ActivePanel = Me.PreviousPanel
			End If
		End If
		MyBase.Dispose(disposing)
		OnPanelClosed(EventArgs.Empty)
	End Sub
End Class
