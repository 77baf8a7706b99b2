Namespace Forms
Partial Public Class UpdateLibraryDialog
#Region " Windows Form Designer generated code "

	Inherits System.Windows.Forms.Form

	Friend WithEvents lblPrompt As System.Windows.Forms.Label
	Friend WithEvents SystemIcon1 As BriroZo.Controls.SystemIcon
    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnYes As System.Windows.Forms.Button
	Friend WithEvents chkNoPrompt As System.Windows.Forms.CheckBox
    Private components As System.ComponentModel.IContainer

	Protected Overrides Sub Dispose( _
		ByVal disposing As Boolean)
		If disposing AndAlso (Not components Is Nothing) Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnNo = New System.Windows.Forms.Button
        Me.lblPrompt = New System.Windows.Forms.Label
        Me.SystemIcon1 = New BriroZo.Controls.SystemIcon
        Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
        Me.btnYes = New System.Windows.Forms.Button
        Me.chkNoPrompt = New System.Windows.Forms.CheckBox
        Me.AlsazoPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNo
        '
        Me.btnNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.Location = New System.Drawing.Point(422, 120)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.TabIndex = 2
        Me.btnNo.Text = "No"
        '
        'lblPrompt
        '
        Me.lblPrompt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblPrompt.Location = New System.Drawing.Point(64, 18)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(408, 69)
        Me.lblPrompt.TabIndex = 1
        Me.lblPrompt.Text = "You have made a change to {1}, but only for the current inspection.{0}{0}Would you" & _
            " like to also update this item in the '{2}' library as well?{0}Doing so will mak" & _
            "e it available to all new inspections based on this library."
        '
        'SystemIcon1
        '
        Me.SystemIcon1.IconType = BriroZo.Controls.SystemIcon.IconTypeEnum.Question
        Me.SystemIcon1.Location = New System.Drawing.Point(20, 20)
        Me.SystemIcon1.Name = "SystemIcon1"
        Me.SystemIcon1.Size = New System.Drawing.Size(32, 32)
        Me.SystemIcon1.TabIndex = 0
        Me.SystemIcon1.Text = "SystemIcon1"
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.AlsazoPanel1.Controls.Add(Me.SystemIcon1)
        Me.AlsazoPanel1.Controls.Add(Me.lblPrompt)
        Me.AlsazoPanel1.DockPadding.All = 16
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Dent
        Me.AlsazoPanel1.Location = New System.Drawing.Point(7, 7)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Raised
        Me.AlsazoPanel1.Size = New System.Drawing.Size(490, 105)
        Me.AlsazoPanel1.TabIndex = 0
        '
        'btnYes
        '
        Me.btnYes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.Location = New System.Drawing.Point(340, 120)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.TabIndex = 1
        Me.btnYes.Text = "Yes"
        '
        'chkNoPrompt
        '
        Me.chkNoPrompt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNoPrompt.Location = New System.Drawing.Point(8, 120)
        Me.chkNoPrompt.Name = "chkNoPrompt"
        Me.chkNoPrompt.Size = New System.Drawing.Size(328, 24)
        Me.chkNoPrompt.TabIndex = 3
        Me.chkNoPrompt.Text = "Do not update the library and don't ask me again"
        '
        'UpdateLibraryDialog
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(504, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkNoPrompt)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.AlsazoPanel1)
        Me.Controls.Add(Me.btnNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "UpdateLibraryDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Update {0} Library"
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
End Namespace
