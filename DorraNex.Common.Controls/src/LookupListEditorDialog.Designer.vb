Partial Class LookupListEditorDialog
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents lleMain As DorraNex.Common.Controls.LookupListEditor
	Friend WithEvents btnDone As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lleMain = New DorraNex.Common.Controls.LookupListEditor
		Me.btnDone = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lleMain
		'
		Me.lleMain.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
		Me.lleMain.Location = New System.Drawing.Point(8, 8)
		Me.lleMain.Name = "lleMain"
		Me.lleMain.SelectedItem = Nothing
		Me.lleMain.Size = New System.Drawing.Size(177, 204)
		Me.lleMain.TabIndex = 0
		'
		'btnDone
		'
		Me.btnDone.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
		Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.btnDone.Location = New System.Drawing.Point(104, 218)
		Me.btnDone.Name = "btnDone"
		Me.btnDone.Size = New System.Drawing.Size(80, 24)
		Me.btnDone.TabIndex = 1
		Me.btnDone.Text = "&Done"
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Location = New System.Drawing.Point(17, 218)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(80, 24)
		Me.btnCancel.TabIndex = 2
		Me.btnCancel.Text = "Cancel"
		'
		'LookupListEditorForm
		'
		Me.AcceptButton = Me.btnDone
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(192, 249)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnDone)
		Me.Controls.Add(Me.lleMain)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "LookupListEditorForm"
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = " Lookup List Editor"
		Me.ResumeLayout(False)

	End Sub

End Class
