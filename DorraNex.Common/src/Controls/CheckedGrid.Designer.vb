Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckedGrid
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckedGrid))
    Me.dgvMain = New System.Windows.Forms.DataGridView
    Me.colSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn
    Me.colDisplay = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.tsMain = New System.Windows.Forms.ToolStrip
    Me.toolCheckAll = New System.Windows.Forms.ToolStripButton
    Me.toolUncheckAll = New System.Windows.Forms.ToolStripButton
    Me.toolToggleChecked = New System.Windows.Forms.ToolStripButton
    Me.MainHeaderStrip = New BriroZo.Controls.HeaderStrip
    Me.tslText = New System.Windows.Forms.ToolStripLabel
    CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tsMain.SuspendLayout()
    Me.MainHeaderStrip.SuspendLayout()
    Me.SuspendLayout()
    '
    'dgvMain
    '
    Me.dgvMain.AllowUserToAddRows = False
    Me.dgvMain.AllowUserToDeleteRows = False
    Me.dgvMain.AllowUserToResizeColumns = False
    Me.dgvMain.AllowUserToResizeRows = False
    Me.dgvMain.BackgroundColor = System.Drawing.SystemColors.Window
    Me.dgvMain.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.dgvMain.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
    Me.dgvMain.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
    Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvMain.ColumnHeadersVisible = False
    Me.dgvMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelected, Me.colDisplay})
    Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvMain.Location = New System.Drawing.Point(1, 20)
    Me.dgvMain.MultiSelect = False
    Me.dgvMain.Name = "dgvMain"
    Me.dgvMain.RowHeadersVisible = False
    Me.dgvMain.RowTemplate.Height = 18
    Me.dgvMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.dgvMain.Size = New System.Drawing.Size(318, 274)
    Me.dgvMain.TabIndex = 1
    '
    'colSelected
    '
    Me.colSelected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    Me.colSelected.FillWeight = 5.0!
    Me.colSelected.Frozen = True
    Me.colSelected.HeaderText = "Selected"
    Me.colSelected.Name = "colSelected"
    Me.colSelected.Width = 5
    '
    'colDisplay
    '
    Me.colDisplay.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.colDisplay.DataPropertyName = "Name"
    Me.colDisplay.FillWeight = 95.0!
    Me.colDisplay.HeaderText = "Display"
    Me.colDisplay.Name = "colDisplay"
    Me.colDisplay.ReadOnly = True
    '
    'tsMain
    '
    Me.tsMain.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolCheckAll, Me.toolUncheckAll, Me.toolToggleChecked})
    Me.tsMain.Location = New System.Drawing.Point(1, 294)
    Me.tsMain.Name = "tsMain"
    Me.tsMain.Size = New System.Drawing.Size(318, 25)
    Me.tsMain.TabIndex = 0
    Me.tsMain.Text = "ToolStrip1"
    '
    'toolCheckAll
    '
    Me.toolCheckAll.Image = My.Resources.Resources.Toolbar_CheckBox
    Me.toolCheckAll.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.toolCheckAll.Name = "toolCheckAll"
    Me.toolCheckAll.Size = New System.Drawing.Size(70, 22)
    Me.toolCheckAll.Text = "Check All"
    '
    'toolUncheckAll
    '
    Me.toolUncheckAll.Image = CType(resources.GetObject("toolUncheckAll.Image"), System.Drawing.Image)
    Me.toolUncheckAll.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.toolUncheckAll.Name = "toolUncheckAll"
    Me.toolUncheckAll.Size = New System.Drawing.Size(81, 22)
    Me.toolUncheckAll.Text = "Uncheck All"
    '
    'toolToggleChecked
    '
    Me.toolToggleChecked.Image = My.Resources.Resources.Toolbar_Reset
    Me.toolToggleChecked.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.toolToggleChecked.Name = "toolToggleChecked"
    Me.toolToggleChecked.Size = New System.Drawing.Size(103, 22)
    Me.toolToggleChecked.Text = "Toggle Checked"
    '
    'MainHeaderStrip
    '
    Me.MainHeaderStrip.AutoSize = False
    Me.MainHeaderStrip.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.MainHeaderStrip.ForeColor = System.Drawing.Color.Black
    Me.MainHeaderStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.MainHeaderStrip.HeaderStyle = BriroZo.Controls.HeaderStrip.HeaderStyleEnum.Header2
    Me.MainHeaderStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslText})
    Me.MainHeaderStrip.Location = New System.Drawing.Point(1, 1)
    Me.MainHeaderStrip.Name = "MainHeaderStrip"
    Me.MainHeaderStrip.Padding = New System.Windows.Forms.Padding(0)
    Me.MainHeaderStrip.Size = New System.Drawing.Size(318, 19)
    Me.MainHeaderStrip.TabIndex = 4
    Me.MainHeaderStrip.Text = "HeaderStrip1"
    '
    'tslText
    '
    Me.tslText.Name = "tslText"
    Me.tslText.Size = New System.Drawing.Size(37, 16)
    Me.tslText.Text = "[Text]"
    '
    'CheckedGrid
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.ControlDark
    Me.Controls.Add(Me.dgvMain)
    Me.Controls.Add(Me.tsMain)
    Me.Controls.Add(Me.MainHeaderStrip)
    Me.Name = "CheckedGridList"
    Me.Padding = New System.Windows.Forms.Padding(1)
    Me.Size = New System.Drawing.Size(320, 320)
    CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tsMain.ResumeLayout(False)
    Me.tsMain.PerformLayout()
    Me.MainHeaderStrip.ResumeLayout(False)
    Me.MainHeaderStrip.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
  Friend WithEvents toolCheckAll As System.Windows.Forms.ToolStripButton
  Friend WithEvents toolUncheckAll As System.Windows.Forms.ToolStripButton
  Friend WithEvents toolToggleChecked As System.Windows.Forms.ToolStripButton
  Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
  Friend WithEvents MainHeaderStrip As BriroZo.Controls.HeaderStrip
  Friend WithEvents tslText As System.Windows.Forms.ToolStripLabel
  Friend WithEvents colSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents colDisplay As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
