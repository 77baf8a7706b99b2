Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactSelector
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
        Me.RootLayoutTable = New System.Windows.Forms.TableLayoutPanel()
        Me.MainFilter = New DorraNex.Common.Controls.ContactSelectorFilter()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.stripOptions = New System.Windows.Forms.ToolStrip()
        Me.btnAddNew = New System.Windows.Forms.ToolStripButton()
        Me.btnUpdate = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnSelect = New System.Windows.Forms.ToolStripButton()
        Me.btnDeselect = New System.Windows.Forms.ToolStripButton()
        Me.grdContacts = New System.Windows.Forms.DataGridView()
        Me.colSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContactTypes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RootLayoutTable.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.stripOptions.SuspendLayout()
        CType(Me.grdContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RootLayoutTable
        '
        Me.RootLayoutTable.ColumnCount = 1
        Me.RootLayoutTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RootLayoutTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.RootLayoutTable.Controls.Add(Me.MainFilter, 0, 1)
        Me.RootLayoutTable.Controls.Add(Me.Panel1, 0, 0)
        Me.RootLayoutTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RootLayoutTable.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.RootLayoutTable.Location = New System.Drawing.Point(0, 0)
        Me.RootLayoutTable.Margin = New System.Windows.Forms.Padding(0)
        Me.RootLayoutTable.Name = "RootLayoutTable"
        Me.RootLayoutTable.RowCount = 2
        Me.RootLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RootLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.RootLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.RootLayoutTable.Size = New System.Drawing.Size(500, 293)
        Me.RootLayoutTable.TabIndex = 0
        '
        'MainFilter
        '
        Me.MainFilter.Company = ""
        Me.MainFilter.ContactName = ""
        Me.MainFilter.ContactType = Nothing
        Me.MainFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainFilter.JobTitle = ""
        Me.MainFilter.Location = New System.Drawing.Point(0, 131)
        Me.MainFilter.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.MainFilter.Name = "MainFilter"
        Me.MainFilter.Size = New System.Drawing.Size(500, 162)
        Me.MainFilter.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.stripOptions)
        Me.Panel1.Controls.Add(Me.grdContacts)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 125)
        Me.Panel1.TabIndex = 4
        '
        'stripOptions
        '
        Me.stripOptions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.stripOptions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAddNew, Me.btnUpdate, Me.btnDelete, Me.btnSelect, Me.btnDeselect})
        Me.stripOptions.Location = New System.Drawing.Point(0, 98)
        Me.stripOptions.Name = "stripOptions"
        Me.stripOptions.Padding = New System.Windows.Forms.Padding(0)
        Me.stripOptions.Size = New System.Drawing.Size(498, 25)
        Me.stripOptions.TabIndex = 1
        Me.stripOptions.Text = "ToolStrip2"
        '
        'btnAddNew
        '
        Me.btnAddNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddNew.Image = My.Resources.Resources.Toolbar_NewDocument
        Me.btnAddNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(23, 22)
        Me.btnAddNew.Text = "Add New"
        '
        'btnUpdate
        '
        Me.btnUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUpdate.Image = My.Resources.Resources.Toolbar_Edit
        Me.btnUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(23, 22)
        Me.btnUpdate.Text = "Update"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = My.Resources.Resources.Toolbar_Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 22)
        Me.btnDelete.Text = "Delete"
        '
        'btnSelect
        '
        Me.btnSelect.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnSelect.Image = My.Resources.Resources.Toolbar_CheckBox
        Me.btnSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(70, 22)
        Me.btnSelect.Text = "Select All"
        '
        'btnDeselect
        '
        Me.btnDeselect.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnDeselect.Image = My.Resources.Resources.Toolbar_UncheckBox
        Me.btnDeselect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDeselect.Name = "btnDeselect"
        Me.btnDeselect.Size = New System.Drawing.Size(82, 22)
        Me.btnDeselect.Text = "Deselect All"
        '
        'grdContacts
        '
        Me.grdContacts.AllowUserToAddRows = False
        Me.grdContacts.AllowUserToDeleteRows = False
        Me.grdContacts.AllowUserToOrderColumns = True
        Me.grdContacts.AllowUserToResizeRows = False
        Me.grdContacts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdContacts.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdContacts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdContacts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdContacts.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdContacts.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.grdContacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdContacts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelected, Me.colName, Me.colCompany, Me.colContactTypes})
        Me.grdContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdContacts.Location = New System.Drawing.Point(0, 0)
        Me.grdContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.grdContacts.MultiSelect = False
        Me.grdContacts.Name = "grdContacts"
        Me.grdContacts.RowHeadersVisible = False
        Me.grdContacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdContacts.Size = New System.Drawing.Size(498, 123)
        Me.grdContacts.TabIndex = 2
        '
        'colSelected
        '
        Me.colSelected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSelected.Frozen = True
        Me.colSelected.HeaderText = ""
        Me.colSelected.Name = "colSelected"
        Me.colSelected.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSelected.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSelected.Width = 19
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.DataPropertyName = "Name"
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colCompany
        '
        Me.colCompany.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCompany.DataPropertyName = "Company"
        Me.colCompany.HeaderText = "Company"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.ReadOnly = True
        '
        'colContactTypes
        '
        Me.colContactTypes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colContactTypes.DataPropertyName = "ContactTypes"
        Me.colContactTypes.HeaderText = "Types"
        Me.colContactTypes.Name = "colContactTypes"
        Me.colContactTypes.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Name"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Company"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Company"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "JobTitle"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Job Title"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'ContactSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RootLayoutTable)
        Me.Name = "ContactSelector"
        Me.Size = New System.Drawing.Size(500, 293)
        Me.RootLayoutTable.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.stripOptions.ResumeLayout(False)
        Me.stripOptions.PerformLayout()
        CType(Me.grdContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RootLayoutTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents stripOptions As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSelect As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDeselect As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdContacts As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainFilter As DorraNex.Common.Controls.ContactSelectorFilter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnAddNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents colSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactTypes As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
