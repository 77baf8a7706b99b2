Imports System.ComponentModel

Partial Class RestoreItemDialog
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents grpSelect As System.Windows.Forms.GroupBox
  Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
  Friend WithEvents lblStatus As System.Windows.Forms.Label
  Friend WithEvents progStatus As System.Windows.Forms.ProgressBar
  Friend WithEvents btnOpen As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents btnRestore As System.Windows.Forms.Button
  Friend WithEvents lblArchive As System.Windows.Forms.Label
  Friend WithEvents lstSelect As BriroZo.Controls.CheckedListBoxEx

  'Required by the Windows Form Designer
  Private components As IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnRestore = New System.Windows.Forms.Button
    Me.grpSelect = New System.Windows.Forms.GroupBox
    Me.lstSelect = New BriroZo.Controls.CheckedListBoxEx
    Me.grpStatus = New System.Windows.Forms.GroupBox
    Me.lblStatus = New System.Windows.Forms.Label
    Me.progStatus = New System.Windows.Forms.ProgressBar
    Me.btnOpen = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.lblArchive = New System.Windows.Forms.Label
    Me.grpSelect.SuspendLayout()
    Me.grpStatus.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(353, 304)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(74, 24)
    Me.btnCancel.TabIndex = 11
    Me.btnCancel.Text = "&Close"
    '
    'btnRestore
    '
    Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnRestore.Enabled = False
    Me.btnRestore.Location = New System.Drawing.Point(272, 304)
    Me.btnRestore.Name = "btnRestore"
    Me.btnRestore.Size = New System.Drawing.Size(74, 24)
    Me.btnRestore.TabIndex = 10
    Me.btnRestore.Text = "&Restore"
    '
    'grpSelect
    '
    Me.grpSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpSelect.Controls.Add(Me.lstSelect)
    Me.grpSelect.ForeColor = System.Drawing.Color.Blue
    Me.grpSelect.Location = New System.Drawing.Point(7, 51)
    Me.grpSelect.Name = "grpSelect"
    Me.grpSelect.Size = New System.Drawing.Size(421, 156)
    Me.grpSelect.TabIndex = 13
    Me.grpSelect.TabStop = False
    Me.grpSelect.Text = "Choose library to backup:"
    '
    'lstSelect
    '
    Me.lstSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lstSelect.Location = New System.Drawing.Point(8, 22)
    Me.lstSelect.Name = "lstSelect"
    Me.lstSelect.Size = New System.Drawing.Size(402, 124)
    Me.lstSelect.TabIndex = 1
    '
    'grpStatus
    '
    Me.grpStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpStatus.Controls.Add(Me.lblStatus)
    Me.grpStatus.Controls.Add(Me.progStatus)
    Me.grpStatus.ForeColor = System.Drawing.Color.Blue
    Me.grpStatus.Location = New System.Drawing.Point(7, 210)
    Me.grpStatus.Name = "grpStatus"
    Me.grpStatus.Size = New System.Drawing.Size(421, 88)
    Me.grpStatus.TabIndex = 12
    Me.grpStatus.TabStop = False
    Me.grpStatus.Text = "Restore Progress:"
    '
    'lblStatus
    '
    Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblStatus.Location = New System.Drawing.Point(8, 18)
    Me.lblStatus.Name = "lblStatus"
    Me.lblStatus.Size = New System.Drawing.Size(405, 31)
    Me.lblStatus.TabIndex = 2
    '
    'progStatus
    '
    Me.progStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.progStatus.Location = New System.Drawing.Point(8, 56)
    Me.progStatus.Name = "progStatus"
    Me.progStatus.Size = New System.Drawing.Size(404, 24)
    Me.progStatus.TabIndex = 1
    '
    'btnOpen
    '
    Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOpen.ForeColor = System.Drawing.Color.Black
    Me.btnOpen.Location = New System.Drawing.Point(340, 12)
    Me.btnOpen.Name = "btnOpen"
    Me.btnOpen.Size = New System.Drawing.Size(74, 24)
    Me.btnOpen.TabIndex = 14
    Me.btnOpen.Text = "&Browse..."
    Me.btnOpen.Visible = False
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.btnOpen)
    Me.GroupBox1.Controls.Add(Me.lblArchive)
    Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
    Me.GroupBox1.Location = New System.Drawing.Point(7, 1)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(421, 43)
    Me.GroupBox1.TabIndex = 14
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Backup from which to restore:"
    '
    'lblArchive
    '
    Me.lblArchive.ForeColor = System.Drawing.Color.Black
    Me.lblArchive.Location = New System.Drawing.Point(7, 19)
    Me.lblArchive.Name = "lblArchive"
    Me.lblArchive.Size = New System.Drawing.Size(365, 16)
    Me.lblArchive.TabIndex = 15
    Me.lblArchive.Text = "No backup selected"
    '
    'RestoreItemDialog
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(434, 335)
    Me.ControlBox = False
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnRestore)
    Me.Controls.Add(Me.grpSelect)
    Me.Controls.Add(Me.grpStatus)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "RestoreItemDialog"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Restore"
    Me.grpSelect.ResumeLayout(False)
    Me.grpStatus.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
