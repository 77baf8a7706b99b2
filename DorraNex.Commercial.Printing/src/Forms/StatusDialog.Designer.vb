Namespace Forms
Partial Class StatusDialog
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents lblStatusMessage As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents TestTimer As System.Windows.Forms.Timer
  Friend WithEvents HideButton As System.Windows.Forms.Button

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(StatusDialog))
    Me.lblStatusMessage = New System.Windows.Forms.Label
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.btnCancel = New System.Windows.Forms.Button
    Me.TestTimer = New System.Windows.Forms.Timer(Me.components)
    Me.HideButton = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'lblStatusMessage
    '
    Me.lblStatusMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblStatusMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblStatusMessage.Location = New System.Drawing.Point(50, 8)
    Me.lblStatusMessage.Name = "lblStatusMessage"
    Me.lblStatusMessage.Size = New System.Drawing.Size(296, 42)
    Me.lblStatusMessage.TabIndex = 0
    Me.lblStatusMessage.Text = "Initializing... Please wait"
    Me.lblStatusMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
    Me.PictureBox1.TabIndex = 1
    Me.PictureBox1.TabStop = False
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Arrow
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(272, 58)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.TabIndex = 2
    Me.btnCancel.Text = "&Cancel"
    '
    'TestTimer
    '
    Me.TestTimer.Enabled = True
    Me.TestTimer.Interval = 1000
    '
    'HideButton
    '
    Me.HideButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.HideButton.Cursor = System.Windows.Forms.Cursors.Arrow
    Me.HideButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.HideButton.Location = New System.Drawing.Point(190, 58)
    Me.HideButton.Name = "HideButton"
    Me.HideButton.TabIndex = 3
    Me.HideButton.Text = "&Minimize"
    '
    'StatusDialog
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(354, 88)
    Me.Controls.Add(Me.HideButton)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.lblStatusMessage)
    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
    Me.DockPadding.All = 8
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "StatusDialog"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = " Initializing..."
    Me.TopMost = True
    Me.ResumeLayout(False)

  End Sub
End Class
End Namespace
