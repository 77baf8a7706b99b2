Option Compare Text

Namespace Forms

	Partial Class ActivationDialog
		Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

		'Form overrides dispose to clean up the component list.
		Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
			If disposing AndAlso Not (components Is Nothing) Then
				components.Dispose()
			End If
			MyBase.Dispose(disposing)
		End Sub

#Region " Private Declarations "

		Friend WithEvents btnSubmit As System.Windows.Forms.Button
		Friend WithEvents btnCancel As System.Windows.Forms.Button
		Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
		Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
		Friend WithEvents rtbMain As System.Windows.Forms.RichTextBox
		Friend WithEvents tbInput As System.Windows.Forms.TextBox
		Friend WithEvents grpInput As System.Windows.Forms.GroupBox
		Friend WithEvents grpMachineID As System.Windows.Forms.GroupBox
		Friend WithEvents lblMachineID As System.Windows.Forms.Label
		Friend WithEvents grpProductKey As System.Windows.Forms.GroupBox
		Friend WithEvents lblProductKey As System.Windows.Forms.Label
		'Required by the Windows Form Designer
		Private components As System.ComponentModel.IContainer

#End Region

		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.  
		'Do not modify it using the code editor.
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ActivationDialog))
			Me.btnSubmit = New System.Windows.Forms.Button
			Me.btnCancel = New System.Windows.Forms.Button
			Me.tbInput = New System.Windows.Forms.TextBox
			Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
			Me.grpProductKey = New System.Windows.Forms.GroupBox
			Me.lblProductKey = New System.Windows.Forms.Label
			Me.grpMachineID = New System.Windows.Forms.GroupBox
			Me.lblMachineID = New System.Windows.Forms.Label
			Me.grpInput = New System.Windows.Forms.GroupBox
			Me.rtbMain = New System.Windows.Forms.RichTextBox
			Me.PictureBox1 = New System.Windows.Forms.PictureBox
			Me.AlsazoPanel1.SuspendLayout()
			Me.grpProductKey.SuspendLayout()
			Me.grpMachineID.SuspendLayout()
			Me.grpInput.SuspendLayout()
			Me.SuspendLayout()
			'
			'btnSubmit
			'
			Me.btnSubmit.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
			Me.btnSubmit.Enabled = False
			Me.btnSubmit.Location = New System.Drawing.Point(269, 412)
			Me.btnSubmit.Name = "btnSubmit"
			Me.btnSubmit.Size = New System.Drawing.Size(80, 24)
			Me.btnSubmit.TabIndex = 1
			Me.btnSubmit.Text = "Next >>"
			'
			'btnCancel
			'
			Me.btnCancel.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
			Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
			Me.btnCancel.Location = New System.Drawing.Point(183, 412)
			Me.btnCancel.Name = "btnCancel"
			Me.btnCancel.Size = New System.Drawing.Size(80, 24)
			Me.btnCancel.TabIndex = 2
			Me.btnCancel.Text = "Cancel"
			'
			'tbInput
			'
			Me.tbInput.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
			Me.tbInput.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.tbInput.Location = New System.Drawing.Point(9, 23)
			Me.tbInput.Name = "tbInput"
			Me.tbInput.Size = New System.Drawing.Size(294, 25)
			Me.tbInput.TabIndex = 0
			Me.tbInput.Text = ""
			'
			'AlsazoPanel1
			'
			Me.AlsazoPanel1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
				Or System.Windows.Forms.AnchorStyles.Left) _
				Or System.Windows.Forms.AnchorStyles.Right)
			Me.AlsazoPanel1.Controls.Add(Me.grpProductKey)
			Me.AlsazoPanel1.Controls.Add(Me.grpMachineID)
			Me.AlsazoPanel1.Controls.Add(Me.grpInput)
			Me.AlsazoPanel1.Controls.Add(Me.rtbMain)
			Me.AlsazoPanel1.DockPadding.All = 16
			Me.AlsazoPanel1.InnerBorderInsetSize = 8
			Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.BevelInset
			Me.AlsazoPanel1.Location = New System.Drawing.Point(6, 53)
			Me.AlsazoPanel1.Name = "AlsazoPanel1"
			Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.BevelRaisedFixed
			Me.AlsazoPanel1.Size = New System.Drawing.Size(343, 354)
			Me.AlsazoPanel1.TabIndex = 0
			'
			'grpProductKey
			'
			Me.grpProductKey.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
			Me.grpProductKey.Controls.Add(Me.lblProductKey)
			Me.grpProductKey.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.grpProductKey.ForeColor = System.Drawing.Color.MediumBlue
			Me.grpProductKey.Location = New System.Drawing.Point(16, 224)
			Me.grpProductKey.Name = "grpProductKey"
			Me.grpProductKey.Size = New System.Drawing.Size(152, 50)
			Me.grpProductKey.TabIndex = 1
			Me.grpProductKey.TabStop = False
			Me.grpProductKey.Text = "Product Key:"
			Me.grpProductKey.Visible = False
			'
			'lblProductKey
			'
			Me.lblProductKey.Dock = System.Windows.Forms.DockStyle.Fill
			Me.lblProductKey.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.lblProductKey.ForeColor = System.Drawing.Color.Black
			Me.lblProductKey.Location = New System.Drawing.Point(3, 17)
			Me.lblProductKey.Name = "lblProductKey"
			Me.lblProductKey.Size = New System.Drawing.Size(146, 30)
			Me.lblProductKey.TabIndex = 0
			Me.lblProductKey.Text = "C4 - W9FLQ - 99"
			Me.lblProductKey.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
			'
			'grpMachineID
			'
			Me.grpMachineID.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
			Me.grpMachineID.Controls.Add(Me.lblMachineID)
			Me.grpMachineID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.grpMachineID.ForeColor = System.Drawing.Color.MediumBlue
			Me.grpMachineID.Location = New System.Drawing.Point(176, 224)
			Me.grpMachineID.Name = "grpMachineID"
			Me.grpMachineID.Size = New System.Drawing.Size(152, 50)
			Me.grpMachineID.TabIndex = 2
			Me.grpMachineID.TabStop = False
			Me.grpMachineID.Text = "Machine ID:"
			Me.grpMachineID.Visible = False
			'
			'lblMachineID
			'
			Me.lblMachineID.Dock = System.Windows.Forms.DockStyle.Fill
			Me.lblMachineID.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.lblMachineID.ForeColor = System.Drawing.Color.Black
			Me.lblMachineID.Location = New System.Drawing.Point(3, 17)
			Me.lblMachineID.Name = "lblMachineID"
			Me.lblMachineID.Size = New System.Drawing.Size(146, 30)
			Me.lblMachineID.TabIndex = 0
			Me.lblMachineID.Text = "000 - 000 - 000"
			Me.lblMachineID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
			'
			'grpInput
			'
			Me.grpInput.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
			Me.grpInput.Controls.Add(Me.tbInput)
			Me.grpInput.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.grpInput.ForeColor = System.Drawing.Color.MediumBlue
			Me.grpInput.Location = New System.Drawing.Point(16, 279)
			Me.grpInput.Name = "grpInput"
			Me.grpInput.Size = New System.Drawing.Size(312, 60)
			Me.grpInput.TabIndex = 3
			Me.grpInput.TabStop = False
			Me.grpInput.Text = "Enter your Product Key here:"
			'
			'rtbMain
			'
			Me.rtbMain.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
				Or System.Windows.Forms.AnchorStyles.Left) _
				Or System.Windows.Forms.AnchorStyles.Right)
			Me.rtbMain.BackColor = System.Drawing.SystemColors.Control
			Me.rtbMain.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.rtbMain.Location = New System.Drawing.Point(16, 22)
			Me.rtbMain.Name = "rtbMain"
			Me.rtbMain.ReadOnly = True
			Me.rtbMain.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
			Me.rtbMain.Size = New System.Drawing.Size(310, 254)
			Me.rtbMain.TabIndex = 0
			Me.rtbMain.TabStop = False
			Me.rtbMain.Text = "RichTextBox1"
			'
			'PictureBox1
			'
			Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(51, Byte), CType(102, Byte))
			Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
			Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
			Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
			Me.PictureBox1.Name = "PictureBox1"
			Me.PictureBox1.Size = New System.Drawing.Size(354, 47)
			Me.PictureBox1.TabIndex = 11
			Me.PictureBox1.TabStop = False
			'
			'ActivationDialog
			'
			Me.AcceptButton = Me.btnSubmit
			Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
			Me.CancelButton = Me.btnCancel
			Me.ClientSize = New System.Drawing.Size(354, 442)
			Me.Controls.Add(Me.AlsazoPanel1)
			Me.Controls.Add(Me.btnCancel)
			Me.Controls.Add(Me.btnSubmit)
			Me.Controls.Add(Me.PictureBox1)
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
			Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
			Me.MaximizeBox = False
			Me.MinimizeBox = False
			Me.Name = "ActivationDialog"
			Me.Text = " Product Activation"
			Me.TopMost = True
			Me.AlsazoPanel1.ResumeLayout(False)
			Me.grpProductKey.ResumeLayout(False)
			Me.grpMachineID.ResumeLayout(False)
			Me.grpInput.ResumeLayout(False)
			Me.ResumeLayout(False)

		End Sub

#End Region

	End Class

End Namespace
