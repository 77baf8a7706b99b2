Partial Class PhoneNumberEditor
	Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents tbFax As System.Windows.Forms.TextBox
	Friend WithEvents tbMobile As System.Windows.Forms.TextBox
	Friend WithEvents tbOffice As System.Windows.Forms.TextBox
	Friend WithEvents tbHome As System.Windows.Forms.TextBox
	Friend WithEvents lblFax As System.Windows.Forms.Label
	Friend WithEvents lblMobile As System.Windows.Forms.Label
	Friend WithEvents lblOffice As System.Windows.Forms.Label
	Friend WithEvents lblHome As System.Windows.Forms.Label

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.tbFax = New System.Windows.Forms.TextBox
		Me.tbMobile = New System.Windows.Forms.TextBox
		Me.tbOffice = New System.Windows.Forms.TextBox
		Me.tbHome = New System.Windows.Forms.TextBox
		Me.lblFax = New System.Windows.Forms.Label
		Me.lblMobile = New System.Windows.Forms.Label
		Me.lblOffice = New System.Windows.Forms.Label
		Me.lblHome = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'tbFax
		'
		Me.tbFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbFax.Location = New System.Drawing.Point(100, 75)
		Me.tbFax.Name = "tbFax"
		Me.tbFax.Size = New System.Drawing.Size(187, 20)
		Me.tbFax.TabIndex = 7
		Me.tbFax.Text = ""
		'
		'tbMobile
		'
		Me.tbMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbMobile.Location = New System.Drawing.Point(100, 50)
		Me.tbMobile.Name = "tbMobile"
		Me.tbMobile.Size = New System.Drawing.Size(187, 20)
		Me.tbMobile.TabIndex = 5
		Me.tbMobile.Text = ""
		'
		'tbOffice
		'
		Me.tbOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbOffice.Location = New System.Drawing.Point(100, 25)
		Me.tbOffice.Name = "tbOffice"
		Me.tbOffice.Size = New System.Drawing.Size(187, 20)
		Me.tbOffice.TabIndex = 3
		Me.tbOffice.Text = ""
		'
		'tbHome
		'
		Me.tbHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbHome.Location = New System.Drawing.Point(100, 0)
		Me.tbHome.Name = "tbHome"
		Me.tbHome.Size = New System.Drawing.Size(187, 20)
		Me.tbHome.TabIndex = 1
		Me.tbHome.Text = ""
		'
		'lblFax
		'
		Me.lblFax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFax.Location = New System.Drawing.Point(0, 78)
		Me.lblFax.Name = "lblFax"
		Me.lblFax.Size = New System.Drawing.Size(98, 16)
		Me.lblFax.TabIndex = 6
		Me.lblFax.Text = "Fax:"
		Me.lblFax.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblMobile
		'
		Me.lblMobile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMobile.Location = New System.Drawing.Point(0, 53)
		Me.lblMobile.Name = "lblMobile"
		Me.lblMobile.Size = New System.Drawing.Size(98, 16)
		Me.lblMobile.TabIndex = 4
		Me.lblMobile.Text = "Mobile/Car:"
		Me.lblMobile.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblOffice
		'
		Me.lblOffice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOffice.Location = New System.Drawing.Point(0, 28)
		Me.lblOffice.Name = "lblOffice"
		Me.lblOffice.Size = New System.Drawing.Size(98, 16)
		Me.lblOffice.TabIndex = 2
		Me.lblOffice.Text = "Office Phone:"
		Me.lblOffice.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblHome
		'
		Me.lblHome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblHome.Location = New System.Drawing.Point(0, 3)
		Me.lblHome.Name = "lblHome"
		Me.lblHome.Size = New System.Drawing.Size(98, 16)
		Me.lblHome.TabIndex = 0
		Me.lblHome.Text = "Home Phone:"
		Me.lblHome.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'PhoneNumberEditor
		'
		Me.Controls.Add(Me.tbFax)
		Me.Controls.Add(Me.tbMobile)
		Me.Controls.Add(Me.tbOffice)
		Me.Controls.Add(Me.tbHome)
		Me.Controls.Add(Me.lblFax)
		Me.Controls.Add(Me.lblMobile)
		Me.Controls.Add(Me.lblOffice)
		Me.Controls.Add(Me.lblHome)
		Me.Name = "PhoneNumberEditor"
		Me.Size = New System.Drawing.Size(287, 95)
		Me.ResumeLayout(False)

	End Sub

End Class
