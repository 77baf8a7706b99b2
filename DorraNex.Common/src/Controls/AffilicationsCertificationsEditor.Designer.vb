Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AffilicationsCertificationsEditor
	Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
		Me.slAffiliations = New SmartList()
		Me.slvAffiliations = New AffiliationsSmartListView()
		Me.ebCertifications = New EditBox()
		Me.tblMain.SuspendLayout()
		Me.SuspendLayout()
		'
		'tblMain
		'
		Me.tblMain.ColumnCount = 2
		Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.tblMain.Controls.Add(Me.slAffiliations, 0, 0)
		Me.tblMain.Controls.Add(Me.ebCertifications, 1, 0)
		Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tblMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
		Me.tblMain.Location = New System.Drawing.Point(0, 0)
		Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
		Me.tblMain.Name = "tblMain"
		Me.tblMain.RowCount = 1
		Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.tblMain.Size = New System.Drawing.Size(480, 320)
		Me.tblMain.TabIndex = 0
		'
		'slAffiliations
		'
		Me.slAffiliations.AllowMoveCopy = False
		Me.slAffiliations.BackColor = System.Drawing.SystemColors.ControlDark
		Me.slAffiliations.Dock = System.Windows.Forms.DockStyle.Fill
		Me.slAffiliations.Location = New System.Drawing.Point(0, 0)
		Me.slAffiliations.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
		Me.slAffiliations.Name = "slAffiliations"
		Me.slAffiliations.Padding = New System.Windows.Forms.Padding(1)
		Me.slAffiliations.Size = New System.Drawing.Size(234, 320)
		Me.slAffiliations.SmartListView = Me.slvAffiliations
		Me.slAffiliations.TabIndex = 1
		Me.slAffiliations.Text = "Affiliations"
		'
		'ebCertifications
		'
		Me.ebCertifications.BackColor = System.Drawing.SystemColors.ControlDark
		Me.ebCertifications.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ebCertifications.Location = New System.Drawing.Point(240, 0)
		Me.ebCertifications.Margin = New System.Windows.Forms.Padding(0)
		Me.ebCertifications.Name = "ebCertifications"
		Me.ebCertifications.Padding = New System.Windows.Forms.Padding(1)
		Me.ebCertifications.Size = New System.Drawing.Size(240, 320)
		Me.ebCertifications.TabIndex = 2
		Me.ebCertifications.Text = "Certifications"
		'
		'AffilicationsCertificationsEditor
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.tblMain)
		Me.Margin = New System.Windows.Forms.Padding(0)
		Me.Name = "AffilicationsCertificationsEditor"
		Me.Size = New System.Drawing.Size(480, 320)
		Me.tblMain.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents slAffiliations As SmartList
	Friend WithEvents slvAffiliations As AffiliationsSmartListView
	Friend WithEvents ebCertifications As EditBox

End Class
End Namespace
