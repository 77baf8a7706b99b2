Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AvailablePrintItemsTree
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
        Me.lbMain = New BriroZo.Controls.EnhancedListBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip
        Me.toolExpandAll = New System.Windows.Forms.ToolStripButton
        Me.toolCollapseAll = New System.Windows.Forms.ToolStripButton
        Me.lblMain = New System.Windows.Forms.Label
        Me.grpMain.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbMain
        '
        Me.lbMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbMain.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lbMain.FormattingEnabled = True
        Me.lbMain.IntegralHeight = False
        Me.lbMain.ItemHeight = 18
        Me.lbMain.Location = New System.Drawing.Point(0, 0)
        Me.lbMain.Margin = New System.Windows.Forms.Padding(0)
        Me.lbMain.Name = "lbMain"
        Me.lbMain.Size = New System.Drawing.Size(268, 310)
        Me.lbMain.TabIndex = 0
        '
        'lblDescription
        '
        Me.lblDescription.AutoEllipsis = True
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Info
        Me.lblDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDescription.Location = New System.Drawing.Point(12, 362)
        Me.lblDescription.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.lblDescription.Size = New System.Drawing.Size(270, 58)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.Text = "[Selected item description goes here]"
        Me.lblDescription.UseCompatibleTextRendering = True
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.pnlMain)
        Me.grpMain.Controls.Add(Me.lblMain)
        Me.grpMain.Controls.Add(Me.lblDescription)
        Me.grpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMain.Location = New System.Drawing.Point(0, 0)
        Me.grpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.grpMain.Size = New System.Drawing.Size(294, 432)
        Me.grpMain.TabIndex = 2
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "Items available for printing:"
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.lbMain)
        Me.pnlMain.Controls.Add(Me.MainToolStrip)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(12, 19)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(270, 337)
        Me.pnlMain.TabIndex = 3
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolExpandAll, Me.toolCollapseAll})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 310)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(268, 25)
        Me.MainToolStrip.TabIndex = 1
        '
        'toolExpandAll
        '
        Me.toolExpandAll.Image = My.Resources.Resources.Expanded
        Me.toolExpandAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolExpandAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExpandAll.Name = "toolExpandAll"
        Me.toolExpandAll.Size = New System.Drawing.Size(75, 22)
        Me.toolExpandAll.Text = "Expand All"
        '
        'toolCollapseAll
        '
        Me.toolCollapseAll.Image = My.Resources.Resources.Collapsed
        Me.toolCollapseAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolCollapseAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCollapseAll.Name = "toolCollapseAll"
        Me.toolCollapseAll.Size = New System.Drawing.Size(82, 22)
        Me.toolCollapseAll.Text = "Collapse All"
        '
        'lblMain
        '
        Me.lblMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMain.Location = New System.Drawing.Point(12, 356)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(270, 6)
        Me.lblMain.TabIndex = 2
        '
        'AvailablePrintItemsTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpMain)
        Me.Name = "AvailablePrintItemsTree"
        Me.Size = New System.Drawing.Size(294, 432)
        Me.grpMain.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbMain As BriroZo.Controls.EnhancedListBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents lblMain As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolExpandAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolCollapseAll As System.Windows.Forms.ToolStripButton

End Class
End Namespace
