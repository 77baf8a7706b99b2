Option Compare Text

Partial Class CloseButtonBannerPanelBase

#Region " Component Designer generated code "

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents bannerMain As CloseButtonBanner
	' ********************************************************************************
	' InitializeComponent
	'
	' Purpose: initializes components. Necessary from VB to see the components
	' in the designer
	'
	' Inputs: none
	' Outputs: none
	' Calls: none
	' ********************************************************************************
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.bannerMain = New DorraNex.Panels.CloseButtonBanner
		Me.SuspendLayout()
		'
		'bannerMain
		'
		Me.bannerMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
		Me.bannerMain.Dock = System.Windows.Forms.DockStyle.Top
		Me.bannerMain.Location = New System.Drawing.Point(0, 0)
		Me.bannerMain.Name = "bannerMain"
		Me.bannerMain.Size = New System.Drawing.Size(636, 62)
		Me.bannerMain.TabIndex = 0
		Me.bannerMain.Text = "[Text]"
		'
		'LinkBannerPanelBase
		'
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Controls.Add(Me.bannerMain)
		Me.Name = "LinkBannerPanelBase"
		Me.Size = New System.Drawing.Size(636, 315)
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
