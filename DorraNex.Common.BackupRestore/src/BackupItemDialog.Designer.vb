Imports BriroZo.Controls

Partial Class BackupItemDialog
	Inherits System.Windows.Forms.Form

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

#Region "Form Member Declarations"
	Friend WithEvents btnBackup As System.Windows.Forms.Button
	Friend WithEvents lblStatus As System.Windows.Forms.Label
	Friend WithEvents grpSelect As System.Windows.Forms.GroupBox
	Friend WithEvents progStatus As System.Windows.Forms.ProgressBar
	Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents ItemsCheckedList As CheckedListBoxEx

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		grpSelect = New System.Windows.Forms.GroupBox
		ItemsCheckedList = New CheckedListBoxEx
		grpStatus = New System.Windows.Forms.GroupBox
		lblStatus = New System.Windows.Forms.Label
		progStatus = New System.Windows.Forms.ProgressBar
		btnCancel = New System.Windows.Forms.Button
		btnBackup = New System.Windows.Forms.Button
		grpSelect.SuspendLayout()
		grpStatus.SuspendLayout()
		SuspendLayout()
		' 
		' grpSelect
		' 
		grpSelect.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		grpSelect.Controls.Add(ItemsCheckedList)
		grpSelect.ForeColor = System.Drawing.Color.Blue
		grpSelect.Location = New System.Drawing.Point(7, 7)
		grpSelect.Name = "grpSelect"
		grpSelect.Size = New System.Drawing.Size(379, 139)
		grpSelect.TabIndex = 9
		grpSelect.TabStop = False
		grpSelect.Text = "Choose library to backup:"
		' 
		' ItemsCheckedList
		' 
		ItemsCheckedList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		ItemsCheckedList.IntegralHeight = False
		ItemsCheckedList.Location = New System.Drawing.Point(9, 20)
		ItemsCheckedList.Name = "ItemsCheckedList"
		ItemsCheckedList.Size = New System.Drawing.Size(360, 109)
		ItemsCheckedList.TabIndex = 1
		' 
		' grpStatus
		' 
		grpStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		grpStatus.Controls.Add(lblStatus)
		grpStatus.Controls.Add(progStatus)
		grpStatus.ForeColor = System.Drawing.Color.Blue
		grpStatus.Location = New System.Drawing.Point(7, 150)
		grpStatus.Name = "grpStatus"
		grpStatus.Size = New System.Drawing.Size(379, 94)
		grpStatus.TabIndex = 8
		grpStatus.TabStop = False
		grpStatus.Text = "Backup Progress:"
		' 
		' lblStatus
		' 
		lblStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
		lblStatus.Location = New System.Drawing.Point(8, 16)
		lblStatus.Name = "lblStatus"
		lblStatus.Size = New System.Drawing.Size(362, 39)
		lblStatus.TabIndex = 2
		' 
		' progStatus
		' 
		progStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		progStatus.Location = New System.Drawing.Point(8, 62)
		progStatus.Name = "progStatus"
		progStatus.Size = New System.Drawing.Size(362, 24)
		progStatus.TabIndex = 1
		' 
		' btnCancel
		' 
		btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		btnCancel.Location = New System.Drawing.Point(306, 251)
		btnCancel.Name = "btnCancel"
		btnCancel.Size = New System.Drawing.Size(79, 25)
		btnCancel.TabIndex = 7
		btnCancel.Text = "&Close"
		' 
		' btnBackup
		' 
		btnBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		btnBackup.Enabled = False
		btnBackup.Location = New System.Drawing.Point(220, 252)
		btnBackup.Name = "btnBackup"
		btnBackup.Size = New System.Drawing.Size(79, 25)
		btnBackup.TabIndex = 6
		btnBackup.Text = "&Backup..."
		' 
		' BackupItemDialog
		' 
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(392, 284)
		Me.ControlBox = False
		Me.Controls.Add(grpSelect)
		Me.Controls.Add(grpStatus)
		Me.Controls.Add(btnCancel)
		Me.Controls.Add(btnBackup)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BackupItemDialog"
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Backup"
		grpSelect.ResumeLayout(False)
		grpStatus.ResumeLayout(False)
		ResumeLayout(False)

	End Sub
#End Region

End Class
