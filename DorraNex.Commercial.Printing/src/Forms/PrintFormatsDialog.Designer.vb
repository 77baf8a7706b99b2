Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PrintFormatsDialog
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
  Friend WithEvents pftMain As Controls.PrintFormatsTree
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents lblDivider As System.Windows.Forms.Label
  Friend WithEvents pfgEditor As Controls.PrintFormatGroupEditor
  Friend WithEvents pfoEditor As Controls.PrintFormatObjectEditor
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.pftMain = New Controls.PrintFormatsTree
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnOK = New System.Windows.Forms.Button
    Me.lblDivider = New System.Windows.Forms.Label
    Me.pfgEditor = New Controls.PrintFormatGroupEditor
    Me.pfoEditor = New Controls.PrintFormatObjectEditor
    Me.SuspendLayout()
    '
    'pftMain
    '
    Me.pftMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
          Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.pftMain.Location = New System.Drawing.Point(8, 24)
    Me.pftMain.Name = "pftMain"
    Me.pftMain.Size = New System.Drawing.Size(192, 312)
    Me.pftMain.TabIndex = 0
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(440, 352)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(74, 23)
    Me.btnCancel.TabIndex = 4
    Me.btnCancel.Text = "Cancel"
    '
    'btnOK
    '
    Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOK.Location = New System.Drawing.Point(360, 352)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(74, 23)
    Me.btnOK.TabIndex = 3
    Me.btnOK.Text = "OK"
    '
    'lblDivider
    '
    Me.lblDivider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblDivider.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblDivider.Location = New System.Drawing.Point(6, 344)
    Me.lblDivider.Name = "lblDivider"
    Me.lblDivider.Size = New System.Drawing.Size(508, 3)
    Me.lblDivider.TabIndex = 5
    '
    'pfgEditor
    '
    Me.pfgEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
          Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pfgEditor.Location = New System.Drawing.Point(214, 2)
    Me.pfgEditor.Name = "pfgEditor"
    Me.pfgEditor.Size = New System.Drawing.Size(300, 336)
    Me.pfgEditor.TabIndex = 6
    '
    'pfoEditor
    '
    Me.pfoEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
          Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pfoEditor.Location = New System.Drawing.Point(214, 2)
    Me.pfoEditor.Name = "pfoEditor"
    Me.pfoEditor.Size = New System.Drawing.Size(300, 336)
    Me.pfoEditor.TabIndex = 7
    '
    'PrintFormatsDialog
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(520, 382)
    Me.ControlBox = False
    Me.Controls.Add(Me.pftMain)
    Me.Controls.Add(Me.pfoEditor)
    Me.Controls.Add(Me.pfgEditor)
    Me.Controls.Add(Me.lblDivider)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.DockPadding.All = 8
    Me.Name = "PrintFormatsDialog"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.Text = "Print Format Options"
    Me.ResumeLayout(False)

  End Sub

#End Region

End Class
End Namespace
