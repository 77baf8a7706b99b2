Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SmartList

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolNew = New System.Windows.Forms.ToolStripButton()
        Me.toolEdit = New System.Windows.Forms.ToolStripButton()
        Me.toolDelete = New System.Windows.Forms.ToolStripButton()
        Me.toolMoveCopy = New System.Windows.Forms.ToolStripDropDownButton()
        Me.toolMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolEditSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolMoveUp = New System.Windows.Forms.ToolStripButton()
        Me.toolMoveDown = New System.Windows.Forms.ToolStripButton()
        Me.toolShowInPlaceEditor = New System.Windows.Forms.ToolStripButton()
        Me.MainHeaderStrip = New BriroZo.Controls.HeaderStrip()
        Me.tslText = New System.Windows.Forms.ToolStripLabel()
        Me._DataGridView = New System.Windows.Forms.DataGridView()
        Me.toolExpand = New System.Windows.Forms.ToolStripButton()
        Me.MainToolStrip.SuspendLayout()
        Me.MainHeaderStrip.SuspendLayout()
        CType(Me._DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolEdit, Me.toolDelete, Me.toolMoveCopy, Me.toolEditSeparator, Me.toolMoveUp, Me.toolMoveDown, Me.toolShowInPlaceEditor})
        Me.MainToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MainToolStrip.Location = New System.Drawing.Point(1, 198)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.MainToolStrip.Size = New System.Drawing.Size(251, 25)
        Me.MainToolStrip.TabIndex = 2
        '
        'toolNew
        '
        Me.toolNew.AutoSize = False
        Me.toolNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolNew.Image = CType(My.Resources.Resources.Toolbar_NewDocument, System.Drawing.Image)
        Me.toolNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Size = New System.Drawing.Size(20, 18)
        Me.toolNew.Text = "New"
        Me.toolNew.ToolTipText = "New"
        '
        'toolEdit
        '
        Me.toolEdit.AutoSize = False
        Me.toolEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolEdit.Image = CType(My.Resources.Resources.Toolbar_Edit, System.Drawing.Image)
        Me.toolEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolEdit.Name = "toolEdit"
        Me.toolEdit.Size = New System.Drawing.Size(20, 18)
        Me.toolEdit.Text = "Edit"
        Me.toolEdit.ToolTipText = "Edit"
        '
        'toolDelete
        '
        Me.toolDelete.AutoSize = False
        Me.toolDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolDelete.Image = CType(My.Resources.Resources.Toolbar_Delete, System.Drawing.Image)
        Me.toolDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolDelete.Name = "toolDelete"
        Me.toolDelete.Size = New System.Drawing.Size(20, 18)
        Me.toolDelete.Text = "Delete"
        Me.toolDelete.ToolTipText = "Delete"
        '
        'toolMoveCopy
        '
        Me.toolMoveCopy.AutoSize = False
        Me.toolMoveCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMoveCopy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolMove, Me.toolCopy})
        Me.toolMoveCopy.Image = CType(My.Resources.Resources.Toolbar_MoveCopy, System.Drawing.Image)
        Me.toolMoveCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMoveCopy.Name = "toolMoveCopy"
        Me.toolMoveCopy.Size = New System.Drawing.Size(29, 18)
        Me.toolMoveCopy.Text = "Move/Copy"
        '
        'toolMove
        '
        Me.toolMove.Name = "toolMove"
        Me.toolMove.Size = New System.Drawing.Size(123, 22)
        Me.toolMove.Text = "Move..."
        '
        'toolCopy
        '
        Me.toolCopy.Name = "toolCopy"
        Me.toolCopy.Size = New System.Drawing.Size(123, 22)
        Me.toolCopy.Text = "Copy..."
        '
        'toolEditSeparator
        '
        Me.toolEditSeparator.AutoSize = False
        Me.toolEditSeparator.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.toolEditSeparator.Name = "toolEditSeparator"
        Me.toolEditSeparator.Size = New System.Drawing.Size(4, 20)
        '
        'toolMoveUp
        '
        Me.toolMoveUp.AutoSize = False
        Me.toolMoveUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMoveUp.Image = CType(My.Resources.Resources.Toolbar_MoveUp, System.Drawing.Image)
        Me.toolMoveUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMoveUp.Name = "toolMoveUp"
        Me.toolMoveUp.Size = New System.Drawing.Size(20, 18)
        Me.toolMoveUp.Text = "Move Up"
        '
        'toolMoveDown
        '
        Me.toolMoveDown.AutoSize = False
        Me.toolMoveDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMoveDown.Image = CType(My.Resources.Resources.Toolbar_MoveDown, System.Drawing.Image)
        Me.toolMoveDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMoveDown.Name = "toolMoveDown"
        Me.toolMoveDown.Size = New System.Drawing.Size(20, 18)
        Me.toolMoveDown.Text = "Move Down"
        '
        'toolShowInPlaceEditor
        '
        Me.toolShowInPlaceEditor.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.toolShowInPlaceEditor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolShowInPlaceEditor.Image = CType(My.Resources.Resources.Toolbar_Pushpin, System.Drawing.Image)
        Me.toolShowInPlaceEditor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolShowInPlaceEditor.Name = "toolShowInPlaceEditor"
        Me.toolShowInPlaceEditor.Size = New System.Drawing.Size(23, 20)
        Me.toolShowInPlaceEditor.Text = "Show/Hide Editor"
        Me.toolShowInPlaceEditor.Visible = False
        '
        'MainHeaderStrip
        '
        Me.MainHeaderStrip.AutoSize = False
        Me.MainHeaderStrip.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MainHeaderStrip.ForeColor = System.Drawing.Color.Black
        Me.MainHeaderStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainHeaderStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslText, Me.toolExpand})
        Me.MainHeaderStrip.Location = New System.Drawing.Point(1, 1)
        Me.MainHeaderStrip.Name = "MainHeaderStrip"
        Me.MainHeaderStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.MainHeaderStrip.Size = New System.Drawing.Size(251, 19)
        Me.MainHeaderStrip.TabIndex = 3
        Me.MainHeaderStrip.Text = "HeaderStrip1"
        '
        'tslText
        '
        Me.tslText.Name = "tslText"
        Me.tslText.Size = New System.Drawing.Size(37, 16)
        Me.tslText.Text = "[Text]"
        '
        '_DataGridView
        '
        Me._DataGridView.AllowUserToAddRows = False
        Me._DataGridView.AllowUserToDeleteRows = False
        Me._DataGridView.AllowUserToResizeColumns = False
        Me._DataGridView.AllowUserToResizeRows = False
        Me._DataGridView.BackgroundColor = System.Drawing.SystemColors.Window
        Me._DataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._DataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me._DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._DataGridView.ColumnHeadersVisible = False
        Me._DataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me._DataGridView.Location = New System.Drawing.Point(1, 20)
        Me._DataGridView.Margin = New System.Windows.Forms.Padding(0)
        Me._DataGridView.MultiSelect = False
        Me._DataGridView.Name = "_DataGridView"
        Me._DataGridView.ReadOnly = True
        Me._DataGridView.RowHeadersVisible = False
        Me._DataGridView.RowTemplate.Height = 16
        Me._DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me._DataGridView.ShowCellToolTips = False
        Me._DataGridView.Size = New System.Drawing.Size(251, 178)
        Me._DataGridView.StandardTab = True
        Me._DataGridView.TabIndex = 1
        '
        'toolExpand
        '
        Me.toolExpand.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.toolExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolExpand.Image = CType(My.Resources.Resources.Toolbar_Expand, System.Drawing.Image)
        Me.toolExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExpand.Margin = New System.Windows.Forms.Padding(0)
        Me.toolExpand.Name = "toolExpand"
        Me.toolExpand.Size = New System.Drawing.Size(23, 19)
        Me.toolExpand.Text = "Expand"
        Me.toolExpand.ToolTipText = "Expand List"
        Me.toolExpand.Visible = False
        '
        'SmartList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Controls.Add(Me._DataGridView)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.MainHeaderStrip)
        Me.Name = "SmartList"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(253, 224)
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MainHeaderStrip.ResumeLayout(False)
        Me.MainHeaderStrip.PerformLayout()
        CType(Me._DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolMoveUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolMoveDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolEditSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolMoveCopy As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents toolMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainHeaderStrip As BriroZo.Controls.HeaderStrip
    Friend WithEvents tslText As System.Windows.Forms.ToolStripLabel
    Friend WithEvents toolShowInPlaceEditor As System.Windows.Forms.ToolStripButton
    Private WithEvents _DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents toolExpand As System.Windows.Forms.ToolStripButton

#End Region

End Class
End Namespace
