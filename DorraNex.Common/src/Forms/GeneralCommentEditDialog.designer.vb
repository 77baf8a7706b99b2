Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeneralCommentEditDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.MainHeaderStrip = New BriroZo.Controls.HeaderStrip()
        Me.tslMain = New System.Windows.Forms.ToolStripLabel()
        Me.toolExpand = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkChangeInLibrary = New System.Windows.Forms.CheckBox()
        Me.tbSummary = New DorraNex.Common.Controls.SpellCheckTextBox()
        Me.ebFullText = New DorraNex.Common.Controls.EditBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.MainHeaderStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainHeaderStrip
        '
        Me.MainHeaderStrip.AutoSize = False
        Me.MainHeaderStrip.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MainHeaderStrip.ForeColor = System.Drawing.Color.Black
        Me.MainHeaderStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainHeaderStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslMain, Me.toolExpand})
        Me.MainHeaderStrip.Location = New System.Drawing.Point(1, 1)
        Me.MainHeaderStrip.Name = "MainHeaderStrip"
        Me.MainHeaderStrip.Size = New System.Drawing.Size(676, 19)
        Me.MainHeaderStrip.TabIndex = 2
        Me.MainHeaderStrip.Text = "HeaderStrip1"
        '
        'tslMain
        '
        Me.tslMain.Name = "tslMain"
        Me.tslMain.Size = New System.Drawing.Size(131, 16)
        Me.tslMain.Text = "General Comment Details:"
        '
        'toolExpand
        '
        Me.toolExpand.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.toolExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolExpand.Image = My.Resources.Resources.Toolbar_Expand
        Me.toolExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExpand.Margin = New System.Windows.Forms.Padding(0)
        Me.toolExpand.Name = "toolExpand"
        Me.toolExpand.Size = New System.Drawing.Size(23, 19)
        Me.toolExpand.Text = "Expand"
        Me.toolExpand.ToolTipText = "Expand Editor"
        Me.toolExpand.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.chkChangeInLibrary)
        Me.Panel1.Controls.Add(Me.tbSummary)
        Me.Panel1.Controls.Add(Me.ebFullText)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.SummaryLabel)
        Me.Panel1.Controls.Add(Me.MainHeaderStrip)
        Me.Panel1.Location = New System.Drawing.Point(12, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel1.Size = New System.Drawing.Size(678, 327)
        Me.Panel1.TabIndex = 7
        '
        'chkChangeInLibrary
        '
        Me.chkChangeInLibrary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkChangeInLibrary.AutoSize = True
        Me.chkChangeInLibrary.Location = New System.Drawing.Point(10, 304)
        Me.chkChangeInLibrary.Margin = New System.Windows.Forms.Padding(4, 4, 0, 4)
        Me.chkChangeInLibrary.Name = "chkChangeInLibrary"
        Me.chkChangeInLibrary.Size = New System.Drawing.Size(155, 17)
        Me.chkChangeInLibrary.TabIndex = 18
        Me.chkChangeInLibrary.Text = "Also apply change to library"
        Me.chkChangeInLibrary.UseVisualStyleBackColor = True
        '
        'tbSummary
        '
        Me.tbSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSummary.Location = New System.Drawing.Point(61, 32)
        Me.tbSummary.Name = "tbSummary"
        Me.tbSummary.Size = New System.Drawing.Size(610, 20)
        Me.tbSummary.TabIndex = 14
        '
        'ebFullText
        '
        Me.ebFullText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ebFullText.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebFullText.Location = New System.Drawing.Point(10, 58)
        Me.ebFullText.Name = "ebFullText"
        Me.ebFullText.Padding = New System.Windows.Forms.Padding(1)
        Me.ebFullText.ShowHeader = False
        Me.ebFullText.Size = New System.Drawing.Size(661, 236)
        Me.ebFullText.TabIndex = 17
        Me.ebFullText.Text = "MainEditBox"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(537, 300)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 23)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(607, 300)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'SummaryLabel
        '
        Me.SummaryLabel.AutoSize = True
        Me.SummaryLabel.Location = New System.Drawing.Point(7, 35)
        Me.SummaryLabel.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.SummaryLabel.Name = "SummaryLabel"
        Me.SummaryLabel.Size = New System.Drawing.Size(53, 13)
        Me.SummaryLabel.TabIndex = 13
        Me.SummaryLabel.Text = "Summary:"
        '
        'GeneralCommentEditDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 353)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "GeneralCommentEditDialog"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Text = "Add New General Comment"
        Me.MainHeaderStrip.ResumeLayout(False)
        Me.MainHeaderStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainHeaderStrip As BriroZo.Controls.HeaderStrip
    Friend WithEvents tslMain As System.Windows.Forms.ToolStripLabel
    Friend WithEvents toolExpand As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tbSummary As DorraNex.Common.Controls.SpellCheckTextBox
    Public WithEvents ebFullText As DorraNex.Common.Controls.EditBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Protected Friend WithEvents chkChangeInLibrary As System.Windows.Forms.CheckBox
End Class
End Namespace
