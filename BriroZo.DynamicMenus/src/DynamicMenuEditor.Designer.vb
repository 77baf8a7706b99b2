<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DynamicMenuEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DynamicMenuEditor))
        Me.grpEditor = New System.Windows.Forms.GroupBox()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.TreePanel = New System.Windows.Forms.Panel()
        Me.treeMain = New System.Windows.Forms.TreeView()
        Me.tsTreeView = New System.Windows.Forms.ToolStrip()
        Me.toolExpandAll = New System.Windows.Forms.ToolStripButton()
        Me.toolSep = New System.Windows.Forms.ToolStripSeparator()
        Me.toolCollapseAll = New System.Windows.Forms.ToolStripButton()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnAddRight = New System.Windows.Forms.Button()
        Me.btnEditItem = New System.Windows.Forms.Button()
        Me.btnRemoveItem = New System.Windows.Forms.Button()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.btnMoveDn = New System.Windows.Forms.Button()
        Me.btnMoveLt = New System.Windows.Forms.Button()
        Me.btnMoveRt = New System.Windows.Forms.Button()
        Me.grpTestArea = New System.Windows.Forms.GroupBox()
        Me.tbTestArea = New System.Windows.Forms.TextBox()
        Me.TestMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miHeading = New System.Windows.Forms.ToolStripMenuItem()
        Me.DynamicMenuPlaceholder = New System.Windows.Forms.ToolStripMenuItem()
        Me.miResetTestAreaText = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.lblSpacer = New System.Windows.Forms.Label()
        Me.MainDynamicMenuManager = New BriroZo.DynamicMenus.DynamicMenuManager()
        Me.grpEditor.SuspendLayout()
        Me.tlpMain.SuspendLayout()
        Me.TreePanel.SuspendLayout()
        Me.tsTreeView.SuspendLayout()
        Me.grpTestArea.SuspendLayout()
        Me.TestMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpEditor
        '
        Me.grpEditor.Controls.Add(Me.tlpMain)
        Me.grpEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpEditor.Location = New System.Drawing.Point(0, 0)
        Me.grpEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.grpEditor.Name = "grpEditor"
        Me.grpEditor.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpEditor.Size = New System.Drawing.Size(455, 414)
        Me.grpEditor.TabIndex = 1
        Me.grpEditor.TabStop = False
        Me.grpEditor.Text = "Design your menu here:"
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tlpMain.Controls.Add(Me.TreePanel, 0, 0)
        Me.tlpMain.Controls.Add(Me.btnAdd, 1, 0)
        Me.tlpMain.Controls.Add(Me.btnAddRight, 1, 1)
        Me.tlpMain.Controls.Add(Me.btnEditItem, 1, 2)
        Me.tlpMain.Controls.Add(Me.btnRemoveItem, 1, 3)
        Me.tlpMain.Controls.Add(Me.btnMoveUp, 1, 5)
        Me.tlpMain.Controls.Add(Me.btnMoveDn, 1, 6)
        Me.tlpMain.Controls.Add(Me.btnMoveLt, 1, 7)
        Me.tlpMain.Controls.Add(Me.btnMoveRt, 1, 8)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tlpMain.Location = New System.Drawing.Point(8, 17)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 10
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(439, 389)
        Me.tlpMain.TabIndex = 12
        '
        'TreePanel
        '
        Me.TreePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreePanel.Controls.Add(Me.treeMain)
        Me.TreePanel.Controls.Add(Me.tsTreeView)
        Me.TreePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreePanel.Location = New System.Drawing.Point(0, 0)
        Me.TreePanel.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.TreePanel.Name = "TreePanel"
        Me.tlpMain.SetRowSpan(Me.TreePanel, 10)
        Me.TreePanel.Size = New System.Drawing.Size(313, 389)
        Me.TreePanel.TabIndex = 15
        '
        'treeMain
        '
        Me.treeMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeMain.FullRowSelect = True
        Me.treeMain.HideSelection = False
        Me.treeMain.Location = New System.Drawing.Point(0, 0)
        Me.treeMain.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.treeMain.Name = "treeMain"
        Me.treeMain.Size = New System.Drawing.Size(311, 362)
        Me.treeMain.TabIndex = 0
        '
        'tsTreeView
        '
        Me.tsTreeView.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tsTreeView.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTreeView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolExpandAll, Me.toolSep, Me.toolCollapseAll})
        Me.tsTreeView.Location = New System.Drawing.Point(0, 362)
        Me.tsTreeView.Name = "tsTreeView"
        Me.tsTreeView.Size = New System.Drawing.Size(311, 25)
        Me.tsTreeView.TabIndex = 1
        '
        'toolExpandAll
        '
        Me.toolExpandAll.Image = My.Resources.Resources.Collapsed
        Me.toolExpandAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolExpandAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExpandAll.Name = "toolExpandAll"
        Me.toolExpandAll.Size = New System.Drawing.Size(75, 22)
        Me.toolExpandAll.Text = "Expand All"
        '
        'toolSep
        '
        Me.toolSep.Name = "toolSep"
        Me.toolSep.Size = New System.Drawing.Size(6, 25)
        '
        'toolCollapseAll
        '
        Me.toolCollapseAll.Image = My.Resources.Resources.Expanded
        Me.toolCollapseAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolCollapseAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCollapseAll.Name = "toolCollapseAll"
        Me.toolCollapseAll.Size = New System.Drawing.Size(82, 22)
        Me.toolCollapseAll.Text = "Collapse All"
        '
        'btnAdd
        '
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAdd.Image = My.Resources.Resources.Toolbar_NewDocument
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(319, 0)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(120, 24)
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Text = "Add item below..."
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnAddRight
        '
        Me.btnAddRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAddRight.Enabled = False
        Me.btnAddRight.Image = My.Resources.Resources.CopyHS
        Me.btnAddRight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddRight.Location = New System.Drawing.Point(319, 27)
        Me.btnAddRight.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnAddRight.Name = "btnAddRight"
        Me.btnAddRight.Size = New System.Drawing.Size(120, 24)
        Me.btnAddRight.TabIndex = 7
        Me.btnAddRight.Text = "Add item to right..."
        Me.btnAddRight.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddRight.UseVisualStyleBackColor = True
        '
        'btnEditItem
        '
        Me.btnEditItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEditItem.Enabled = False
        Me.btnEditItem.Image = My.Resources.Resources.Toolbar_Edit
        Me.btnEditItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditItem.Location = New System.Drawing.Point(319, 54)
        Me.btnEditItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnEditItem.Name = "btnEditItem"
        Me.btnEditItem.Size = New System.Drawing.Size(120, 24)
        Me.btnEditItem.TabIndex = 6
        Me.btnEditItem.Text = "Edit item..."
        Me.btnEditItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEditItem.UseVisualStyleBackColor = True
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRemoveItem.Enabled = False
        Me.btnRemoveItem.Image = My.Resources.Resources.Toolbar_Delete
        Me.btnRemoveItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveItem.Location = New System.Drawing.Point(319, 81)
        Me.btnRemoveItem.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(120, 24)
        Me.btnRemoveItem.TabIndex = 5
        Me.btnRemoveItem.Text = "Remove Item..."
        Me.btnRemoveItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveItem.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveUp.Enabled = False
        Me.btnMoveUp.Image = My.Resources.Resources.toolbar_moveup
        Me.btnMoveUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMoveUp.Location = New System.Drawing.Point(319, 122)
        Me.btnMoveUp.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(120, 24)
        Me.btnMoveUp.TabIndex = 10
        Me.btnMoveUp.Text = "Move Up"
        Me.btnMoveUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'btnMoveDn
        '
        Me.btnMoveDn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveDn.Enabled = False
        Me.btnMoveDn.Image = My.Resources.Resources.toolbar_movedown
        Me.btnMoveDn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMoveDn.Location = New System.Drawing.Point(319, 149)
        Me.btnMoveDn.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnMoveDn.Name = "btnMoveDn"
        Me.btnMoveDn.Size = New System.Drawing.Size(120, 24)
        Me.btnMoveDn.TabIndex = 11
        Me.btnMoveDn.Text = "Move Down"
        Me.btnMoveDn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMoveDn.UseVisualStyleBackColor = True
        '
        'btnMoveLt
        '
        Me.btnMoveLt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveLt.Enabled = False
        Me.btnMoveLt.Image = My.Resources.Resources.GoToPrevious
        Me.btnMoveLt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMoveLt.Location = New System.Drawing.Point(319, 176)
        Me.btnMoveLt.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnMoveLt.Name = "btnMoveLt"
        Me.btnMoveLt.Size = New System.Drawing.Size(120, 24)
        Me.btnMoveLt.TabIndex = 12
        Me.btnMoveLt.Text = "Move Left"
        Me.btnMoveLt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMoveLt.UseVisualStyleBackColor = True
        '
        'btnMoveRt
        '
        Me.btnMoveRt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveRt.Enabled = False
        Me.btnMoveRt.Image = My.Resources.Resources.GoToNextHS
        Me.btnMoveRt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMoveRt.Location = New System.Drawing.Point(319, 203)
        Me.btnMoveRt.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnMoveRt.Name = "btnMoveRt"
        Me.btnMoveRt.Size = New System.Drawing.Size(120, 24)
        Me.btnMoveRt.TabIndex = 13
        Me.btnMoveRt.Text = "Move Right"
        Me.btnMoveRt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMoveRt.UseVisualStyleBackColor = True
        '
        'grpTestArea
        '
        Me.grpTestArea.BackColor = System.Drawing.SystemColors.Control
        Me.grpTestArea.Controls.Add(Me.tbTestArea)
        Me.grpTestArea.Controls.Add(Me.lblInstructions)
        Me.grpTestArea.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpTestArea.Location = New System.Drawing.Point(0, 422)
        Me.grpTestArea.Margin = New System.Windows.Forms.Padding(0)
        Me.grpTestArea.Name = "grpTestArea"
        Me.grpTestArea.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpTestArea.Size = New System.Drawing.Size(455, 144)
        Me.grpTestArea.TabIndex = 5
        Me.grpTestArea.TabStop = False
        Me.grpTestArea.Text = "Test your menu here:"
        '
        'tbTestArea
        '
        Me.tbTestArea.ContextMenuStrip = Me.TestMenu
        Me.tbTestArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTestArea.Location = New System.Drawing.Point(8, 17)
        Me.tbTestArea.Multiline = True
        Me.tbTestArea.Name = "tbTestArea"
        Me.tbTestArea.Size = New System.Drawing.Size(439, 55)
        Me.tbTestArea.TabIndex = 0
        Me.tbTestArea.Text = "The house located at ______ is owned by ______.   The house faces _____ and the d" & _
            "riveway is on the _____ side of the building.  _____ the house is a row of shade-" & _
            "trees."
        '
        'TestMenu
        '
        Me.TestMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miHeading, Me.DynamicMenuPlaceholder, Me.miResetTestAreaText})
        Me.TestMenu.Name = "mnuPreview"
        Me.TestMenu.Size = New System.Drawing.Size(223, 70)
        '
        'miHeading
        '
        Me.miHeading.Name = "miHeading"
        Me.miHeading.Size = New System.Drawing.Size(222, 22)
        Me.miHeading.Text = "Dynamic Test Menu"
        '
        'DynamicMenuPlaceholder
        '
        Me.DynamicMenuPlaceholder.Name = "DynamicMenuPlaceholder"
        Me.DynamicMenuPlaceholder.Size = New System.Drawing.Size(222, 22)
        Me.DynamicMenuPlaceholder.Text = "[DynamicMenuPlaceholder]"
        '
        'miResetTestAreaText
        '
        Me.miResetTestAreaText.Name = "miResetTestAreaText"
        Me.miResetTestAreaText.Size = New System.Drawing.Size(222, 22)
        Me.miResetTestAreaText.Text = "Reset test area text"
        '
        'lblInstructions
        '
        Me.lblInstructions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInstructions.Location = New System.Drawing.Point(8, 72)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lblInstructions.Size = New System.Drawing.Size(439, 64)
        Me.lblInstructions.TabIndex = 1
        Me.lblInstructions.Text = resources.GetString("lblInstructions.Text")
        '
        'lblSpacer
        '
        Me.lblSpacer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSpacer.Location = New System.Drawing.Point(0, 414)
        Me.lblSpacer.Name = "lblSpacer"
        Me.lblSpacer.Size = New System.Drawing.Size(455, 8)
        Me.lblSpacer.TabIndex = 2
        '
        'MainDynamicMenuManager
        '
        Me.MainDynamicMenuManager.GroupName = Nothing
        Me.MainDynamicMenuManager.PlaceHolder = Me.DynamicMenuPlaceholder
        Me.MainDynamicMenuManager.SurroundingSeparators = BriroZo.DynamicMenus.DynamicMenuManager.SurroundingSeparatorsType.AboveAndBelow
        Me.MainDynamicMenuManager.TextBoxBase = Me.tbTestArea
        '
        'DynamicMenuEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpEditor)
        Me.Controls.Add(Me.lblSpacer)
        Me.Controls.Add(Me.grpTestArea)
        Me.Name = "DynamicMenuEditor"
        Me.Size = New System.Drawing.Size(455, 566)
        Me.grpEditor.ResumeLayout(False)
        Me.tlpMain.ResumeLayout(False)
        Me.TreePanel.ResumeLayout(False)
        Me.TreePanel.PerformLayout()
        Me.tsTreeView.ResumeLayout(False)
        Me.tsTreeView.PerformLayout()
        Me.grpTestArea.ResumeLayout(False)
        Me.grpTestArea.PerformLayout()
        Me.TestMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpEditor As System.Windows.Forms.GroupBox
    Friend WithEvents treeMain As System.Windows.Forms.TreeView
    Friend WithEvents btnAddRight As System.Windows.Forms.Button
    Friend WithEvents btnEditItem As System.Windows.Forms.Button
    Friend WithEvents btnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents grpTestArea As System.Windows.Forms.GroupBox
    Friend WithEvents tbTestArea As System.Windows.Forms.TextBox
    Friend WithEvents btnMoveDn As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TestMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MainDynamicMenuManager As BriroZo.DynamicMenus.DynamicMenuManager
    Friend WithEvents btnMoveRt As System.Windows.Forms.Button
    Friend WithEvents btnMoveLt As System.Windows.Forms.Button
    Friend WithEvents miHeading As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblSpacer As System.Windows.Forms.Label
    Friend WithEvents miResetTestAreaText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreePanel As System.Windows.Forms.Panel
    Friend WithEvents tsTreeView As System.Windows.Forms.ToolStrip
    Friend WithEvents toolExpandAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolCollapseAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DynamicMenuPlaceholder As System.Windows.Forms.ToolStripMenuItem

End Class
