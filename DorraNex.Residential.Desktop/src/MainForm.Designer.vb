<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
	Inherits DorraNex.Common.MDIPanels.MDIPanelManagerForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.MainStatusStrip = New System.Windows.Forms.StatusStrip
		Me.slblCopyright = New System.Windows.Forms.ToolStripStatusLabel
		Me.Spacer1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.slblWebSite = New System.Windows.Forms.ToolStripStatusLabel
		Me.slblVersion = New System.Windows.Forms.ToolStripStatusLabel
		Me.slblBetaMessage = New System.Windows.Forms.ToolStripStatusLabel
		Me.FDEX = New BriroZo.Windows.Forms.FileDialogExtender
		Me.MainStatusStrip.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainStatusStrip
		'
		Me.MainStatusStrip.BackColor = System.Drawing.SystemColors.Control
		Me.MainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.slblCopyright, Me.Spacer1, Me.slblWebSite, Me.slblVersion, Me.slblBetaMessage})
		Me.MainStatusStrip.Location = New System.Drawing.Point(0, 712)
		Me.MainStatusStrip.Name = "MainStatusStrip"
		Me.MainStatusStrip.Size = New System.Drawing.Size(1016, 22)
		Me.MainStatusStrip.TabIndex = 0
		Me.MainStatusStrip.Text = "StatusStrip"
		'
		'slblCopyright
		'
		Me.slblCopyright.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
		Me.slblCopyright.Name = "slblCopyright"
		Me.slblCopyright.Padding = New System.Windows.Forms.Padding(4, 0, 2, 0)
		Me.slblCopyright.Size = New System.Drawing.Size(68, 17)
		Me.slblCopyright.Text = "[Copyright]"
		'
		'Spacer1
		'
		Me.Spacer1.AutoSize = False
		Me.Spacer1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
		Me.Spacer1.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
		Me.Spacer1.Name = "Spacer1"
		Me.Spacer1.Size = New System.Drawing.Size(6, 17)
		'
		'slblWebSite
		'
		Me.slblWebSite.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
		Me.slblWebSite.IsLink = True
		Me.slblWebSite.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.slblWebSite.Name = "slblWebSite"
		Me.slblWebSite.Size = New System.Drawing.Size(783, 17)
		Me.slblWebSite.Spring = True
		Me.slblWebSite.Text = "[Web Site URL]"
		Me.slblWebSite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.slblWebSite.ToolTipText = "Visit our web site"
		'
		'slblVersion
		'
		Me.slblVersion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
		Me.slblVersion.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
		Me.slblVersion.IsLink = True
		Me.slblVersion.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
		Me.slblVersion.Name = "slblVersion"
		Me.slblVersion.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
		Me.slblVersion.Size = New System.Drawing.Size(56, 17)
		Me.slblVersion.Text = "[Version]"
		Me.slblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'slblBetaMessage
		'
		Me.slblBetaMessage.ForeColor = System.Drawing.Color.Red
		Me.slblBetaMessage.Name = "slblBetaMessage"
		Me.slblBetaMessage.Size = New System.Drawing.Size(57, 17)
		Me.slblBetaMessage.Text = "[Message]"
		'
		'FDEX
		'
		Me.FDEX.DialogViewType = CType(28717, BriroZo.Windows.Forms.FileDialogExtender.DialogViewTypes)
		Me.FDEX.Enabled = True
		'
		'MainForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(1016, 734)
		Me.Controls.Add(Me.MainStatusStrip)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Name = "MainForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.TextBase = "DorraNex Residential"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.MainStatusStrip.ResumeLayout(False)
		Me.MainStatusStrip.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
	Friend WithEvents slblCopyright As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents slblVersion As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents slblWebSite As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents Spacer1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents FDEX As BriroZo.Windows.Forms.FileDialogExtender
	Friend WithEvents slblBetaMessage As System.Windows.Forms.ToolStripStatusLabel

End Class
