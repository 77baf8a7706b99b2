Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintItemsList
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
        Me.components = New System.ComponentModel.Container()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolMoveUp = New System.Windows.Forms.ToolStripButton()
        Me.toolMoveDown = New System.Windows.Forms.ToolStripButton()
        Me.lblLocked = New System.Windows.Forms.ToolStripLabel()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lbMain = New BriroZo.Controls.EnhancedListBox()
        Me.rdhMain = New BriroZo.Components.RowDragHelper(Me.components)
        Me.MainToolStrip.SuspendLayout()
        Me.grpMain.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolMoveUp, Me.toolMoveDown, Me.lblLocked})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 446)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(280, 25)
        Me.MainToolStrip.TabIndex = 0
        '
        'toolMoveUp
        '
        Me.toolMoveUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMoveUp.Image = My.Resources.Resources.Toolbar_MoveUp
        Me.toolMoveUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMoveUp.Name = "toolMoveUp"
        Me.toolMoveUp.Size = New System.Drawing.Size(23, 22)
        Me.toolMoveUp.Text = "ToolStripButton1"
        '
        'toolMoveDown
        '
        Me.toolMoveDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMoveDown.Image = My.Resources.Resources.Toolbar_MoveDown
        Me.toolMoveDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMoveDown.Name = "toolMoveDown"
        Me.toolMoveDown.Size = New System.Drawing.Size(23, 22)
        Me.toolMoveDown.Text = "ToolStripButton2"
        '
        'lblLocked
        '
        Me.lblLocked.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblLocked.Image = My.Resources.Resources.Locked
        Me.lblLocked.Name = "lblLocked"
        Me.lblLocked.Size = New System.Drawing.Size(118, 22)
        Me.lblLocked.Text = "Cannot be moved"
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.pnlMain)
        Me.grpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMain.Location = New System.Drawing.Point(0, 0)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.grpMain.Size = New System.Drawing.Size(306, 504)
        Me.grpMain.TabIndex = 2
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "Items selected to print:"
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.lbMain)
        Me.pnlMain.Controls.Add(Me.MainToolStrip)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(12, 19)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(282, 473)
        Me.pnlMain.TabIndex = 3
        '
        'lbMain
        '
        Me.lbMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbMain.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lbMain.FormattingEnabled = True
        Me.lbMain.IntegralHeight = False
        Me.lbMain.ItemHeight = 18
        Me.lbMain.Location = New System.Drawing.Point(0, 0)
        Me.lbMain.Name = "lbMain"
        Me.lbMain.Size = New System.Drawing.Size(280, 446)
        Me.lbMain.TabIndex = 1
        '
        'rdhMain
        '
        Me.rdhMain.Control = Me.lbMain
        '
        'PrintItemsList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpMain)
        Me.Name = "PrintItemsList"
        Me.Size = New System.Drawing.Size(306, 504)
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.grpMain.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolMoveUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolMoveDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbMain As BriroZo.Controls.EnhancedListBox
    Friend WithEvents lblLocked As System.Windows.Forms.ToolStripLabel
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents rdhMain As BriroZo.Components.RowDragHelper

End Class
End Namespace
