Option Compare Text

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceList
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
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.toolsMain = New System.Windows.Forms.ToolStrip
		Me.btnCreate = New System.Windows.Forms.ToolStripButton
		Me.btnUpdate = New System.Windows.Forms.ToolStripButton
		Me.btnDelete = New System.Windows.Forms.ToolStripButton
		Me.grdMain = New System.Windows.Forms.DataGridView
		Me.pnlMain = New System.Windows.Forms.Panel
		Me.colPaid = New System.Windows.Forms.DataGridViewCheckBoxColumn
		Me.colInvoiceNum = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.toolsMain.SuspendLayout()
		CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlMain.SuspendLayout()
		Me.SuspendLayout()
		'
		'toolsMain
		'
		Me.toolsMain.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.toolsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.toolsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCreate, Me.btnUpdate, Me.btnDelete})
		Me.toolsMain.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
		Me.toolsMain.Location = New System.Drawing.Point(0, 133)
		Me.toolsMain.Name = "toolsMain"
		Me.toolsMain.Padding = New System.Windows.Forms.Padding(0)
		Me.toolsMain.Size = New System.Drawing.Size(316, 23)
		Me.toolsMain.TabIndex = 0
		Me.toolsMain.Text = "ToolStrip1"
		'
		'btnCreate
		'
		Me.btnCreate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnCreate.Image = My.Resources.Resources.Toolbar_NewDocument
		Me.btnCreate.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnCreate.Name = "btnCreate"
		Me.btnCreate.Size = New System.Drawing.Size(23, 20)
		Me.btnCreate.Text = "Add New"
		'
		'btnUpdate
		'
		Me.btnUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnUpdate.Image = My.Resources.Resources.Toolbar_Edit
		Me.btnUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnUpdate.Name = "btnUpdate"
		Me.btnUpdate.Size = New System.Drawing.Size(23, 20)
		Me.btnUpdate.Text = "Update"
		'
		'btnDelete
		'
		Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnDelete.Image = My.Resources.Resources.Toolbar_Delete
		Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnDelete.Name = "btnDelete"
		Me.btnDelete.Size = New System.Drawing.Size(23, 20)
		Me.btnDelete.Text = "Delete"
		'
		'grdMain
		'
		Me.grdMain.AllowUserToAddRows = False
		Me.grdMain.AllowUserToDeleteRows = False
		Me.grdMain.AllowUserToResizeRows = False
		Me.grdMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grdMain.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
		Me.grdMain.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
		Me.grdMain.BackgroundColor = System.Drawing.SystemColors.Window
		Me.grdMain.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.grdMain.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
		Me.grdMain.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
		Me.grdMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPaid, Me.colInvoiceNum, Me.colName, Me.colTotal})
		Me.grdMain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.grdMain.Location = New System.Drawing.Point(0, 0)
		Me.grdMain.Margin = New System.Windows.Forms.Padding(0)
		Me.grdMain.MultiSelect = False
		Me.grdMain.Name = "grdMain"
		Me.grdMain.ReadOnly = True
		Me.grdMain.RowHeadersVisible = False
		Me.grdMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdMain.Size = New System.Drawing.Size(316, 131)
		Me.grdMain.TabIndex = 1
		'
		'pnlMain
		'
		Me.pnlMain.BackColor = System.Drawing.SystemColors.Window
		Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pnlMain.Controls.Add(Me.grdMain)
		Me.pnlMain.Controls.Add(Me.toolsMain)
		Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlMain.Location = New System.Drawing.Point(0, 0)
		Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlMain.Name = "pnlMain"
		Me.pnlMain.Size = New System.Drawing.Size(320, 160)
		Me.pnlMain.TabIndex = 2
		'
		'colPaid
		'
		Me.colPaid.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
		Me.colPaid.DataPropertyName = "InvoiceIsPaid"
		Me.colPaid.HeaderText = "Paid"
		Me.colPaid.Name = "colPaid"
		Me.colPaid.ReadOnly = True
		Me.colPaid.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.colPaid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
		Me.colPaid.Width = 53
		'
		'colInvoiceNum
		'
		Me.colInvoiceNum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.colInvoiceNum.DataPropertyName = "InvoiceNumber"
		Me.colInvoiceNum.FillWeight = 30.0!
		Me.colInvoiceNum.HeaderText = "Invoice #"
		Me.colInvoiceNum.Name = "colInvoiceNum"
		Me.colInvoiceNum.ReadOnly = True
		'
		'colName
		'
		Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.colName.DataPropertyName = "ContactName"
		Me.colName.FillWeight = 50.0!
		Me.colName.HeaderText = "Billed To"
		Me.colName.Name = "colName"
		Me.colName.ReadOnly = True
		'
		'colTotal
		'
		Me.colTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.colTotal.DataPropertyName = "GrandTotal"
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
		DataGridViewCellStyle1.Format = "C2"
		DataGridViewCellStyle1.NullValue = "0.00"
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.colTotal.DefaultCellStyle = DataGridViewCellStyle1
		Me.colTotal.FillWeight = 20.0!
		Me.colTotal.HeaderText = "Invoice Amount"
		Me.colTotal.Name = "colTotal"
		Me.colTotal.ReadOnly = True
		'
		'InvoiceList
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.pnlMain)
		Me.Name = "InvoiceList"
		Me.Size = New System.Drawing.Size(320, 160)
		Me.toolsMain.ResumeLayout(False)
		Me.toolsMain.PerformLayout()
		CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlMain.ResumeLayout(False)
		Me.pnlMain.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents toolsMain As System.Windows.Forms.ToolStrip
	Friend WithEvents btnCreate As System.Windows.Forms.ToolStripButton
	Friend WithEvents btnUpdate As System.Windows.Forms.ToolStripButton
	Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
	Friend WithEvents grdMain As System.Windows.Forms.DataGridView
	Friend WithEvents pnlMain As System.Windows.Forms.Panel
	Friend WithEvents colPaid As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents colInvoiceNum As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
