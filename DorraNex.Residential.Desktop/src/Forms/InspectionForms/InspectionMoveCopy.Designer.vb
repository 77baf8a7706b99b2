Namespace Forms.InspectionForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionMoveCopy
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.grpStepOne = New System.Windows.Forms.GroupBox
        Me.grpCurrentItemLocation = New System.Windows.Forms.GroupBox
        Me.dgvCurrentLoc = New System.Windows.Forms.DataGridView
        Me.colCaption = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtItemName = New System.Windows.Forms.TextBox
        Me.grpStepTwo = New System.Windows.Forms.GroupBox
        Me.cgChildren = New DorraNex.Common.Controls.CheckedGrid
        Me.grpStepThree = New System.Windows.Forms.GroupBox
        Me.DestLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.slSections = New DorraNex.Common.Controls.SmartList
        Me.slCategories = New DorraNex.Common.Controls.SmartList
        Me.slComponents = New DorraNex.Common.Controls.SmartList
        Me.lblCantContinue = New System.Windows.Forms.Label
        Me.MainLayoutPanel.SuspendLayout()
        Me.grpStepOne.SuspendLayout()
        Me.grpCurrentItemLocation.SuspendLayout()
        CType(Me.dgvCurrentLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStepTwo.SuspendLayout()
        Me.grpStepThree.SuspendLayout()
        Me.DestLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(609, 439)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(528, 439)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainLayoutPanel.ColumnCount = 2
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayoutPanel.Controls.Add(Me.grpStepOne, 0, 0)
        Me.MainLayoutPanel.Controls.Add(Me.grpStepTwo, 1, 0)
        Me.MainLayoutPanel.Controls.Add(Me.grpStepThree, 0, 1)
        Me.MainLayoutPanel.Location = New System.Drawing.Point(9, 9)
        Me.MainLayoutPanel.Margin = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.MainLayoutPanel.Name = "MainLayoutPanel"
        Me.MainLayoutPanel.RowCount = 2
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayoutPanel.Size = New System.Drawing.Size(675, 422)
        Me.MainLayoutPanel.TabIndex = 2
        '
        'grpStepOne
        '
        Me.grpStepOne.Controls.Add(Me.grpCurrentItemLocation)
        Me.grpStepOne.Controls.Add(Me.txtItemName)
        Me.grpStepOne.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpStepOne.Location = New System.Drawing.Point(3, 3)
        Me.grpStepOne.Name = "grpStepOne"
        Me.grpStepOne.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.grpStepOne.Size = New System.Drawing.Size(331, 194)
        Me.grpStepOne.TabIndex = 2
        Me.grpStepOne.TabStop = False
        Me.grpStepOne.Text = "Step 1 - {0}"
        '
        'grpCurrentItemLocation
        '
        Me.grpCurrentItemLocation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCurrentItemLocation.Controls.Add(Me.dgvCurrentLoc)
        Me.grpCurrentItemLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grpCurrentItemLocation.ForeColor = System.Drawing.Color.Black
        Me.grpCurrentItemLocation.Location = New System.Drawing.Point(8, 45)
        Me.grpCurrentItemLocation.Name = "grpCurrentItemLocation"
        Me.grpCurrentItemLocation.Padding = New System.Windows.Forms.Padding(32, 12, 32, 16)
        Me.grpCurrentItemLocation.Size = New System.Drawing.Size(315, 141)
        Me.grpCurrentItemLocation.TabIndex = 1
        Me.grpCurrentItemLocation.TabStop = False
        Me.grpCurrentItemLocation.Text = "The {0} Current Location"
        '
        'dgvCurrentLoc
        '
        Me.dgvCurrentLoc.AllowUserToAddRows = False
        Me.dgvCurrentLoc.AllowUserToDeleteRows = False
        Me.dgvCurrentLoc.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvCurrentLoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCurrentLoc.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvCurrentLoc.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvCurrentLoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCurrentLoc.ColumnHeadersVisible = False
        Me.dgvCurrentLoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCaption, Me.colValue})
        Me.dgvCurrentLoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCurrentLoc.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCurrentLoc.Location = New System.Drawing.Point(32, 25)
        Me.dgvCurrentLoc.MultiSelect = False
        Me.dgvCurrentLoc.Name = "dgvCurrentLoc"
        Me.dgvCurrentLoc.ReadOnly = True
        Me.dgvCurrentLoc.RowHeadersVisible = False
        Me.dgvCurrentLoc.RowTemplate.Height = 20
        Me.dgvCurrentLoc.Size = New System.Drawing.Size(251, 100)
        Me.dgvCurrentLoc.TabIndex = 0
        '
        'colCaption
        '
        Me.colCaption.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colCaption.DataPropertyName = "Caption"
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.colCaption.DefaultCellStyle = DataGridViewCellStyle1
        Me.colCaption.HeaderText = "Caption"
        Me.colCaption.Name = "colCaption"
        Me.colCaption.ReadOnly = True
        Me.colCaption.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCaption.Width = 5
        '
        'colValue
        '
        Me.colValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colValue.DataPropertyName = "Value"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colValue.DefaultCellStyle = DataGridViewCellStyle2
        Me.colValue.HeaderText = "Value"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        Me.colValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'txtItemName
        '
        Me.txtItemName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.txtItemName.Location = New System.Drawing.Point(8, 19)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(315, 20)
        Me.txtItemName.TabIndex = 0
        '
        'grpStepTwo
        '
        Me.grpStepTwo.Controls.Add(Me.cgChildren)
        Me.grpStepTwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpStepTwo.Location = New System.Drawing.Point(340, 3)
        Me.grpStepTwo.Name = "grpStepTwo"
        Me.grpStepTwo.Padding = New System.Windows.Forms.Padding(8, 6, 8, 9)
        Me.grpStepTwo.Size = New System.Drawing.Size(332, 194)
        Me.grpStepTwo.TabIndex = 3
        Me.grpStepTwo.TabStop = False
        Me.grpStepTwo.Text = "Step 2 - Select the {0} you want to include"
        '
        'cgChildren
        '
        Me.cgChildren.BackColor = System.Drawing.SystemColors.ControlDark
        Me.cgChildren.DisplayDataProperty = "Name"
        Me.cgChildren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cgChildren.Location = New System.Drawing.Point(8, 19)
        Me.cgChildren.Name = "cgChildren"
        Me.cgChildren.Padding = New System.Windows.Forms.Padding(1)
        Me.cgChildren.ShowHeader = False
        Me.cgChildren.Size = New System.Drawing.Size(316, 166)
        Me.cgChildren.TabIndex = 0
        Me.cgChildren.Text = "[Text]"
        '
        'grpStepThree
        '
        Me.MainLayoutPanel.SetColumnSpan(Me.grpStepThree, 2)
        Me.grpStepThree.Controls.Add(Me.DestLayoutPanel)
        Me.grpStepThree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpStepThree.Location = New System.Drawing.Point(3, 203)
        Me.grpStepThree.Name = "grpStepThree"
        Me.grpStepThree.Size = New System.Drawing.Size(669, 216)
        Me.grpStepThree.TabIndex = 4
        Me.grpStepThree.TabStop = False
        Me.grpStepThree.Text = "Step {0} - Choose the {1}{2} where you would like to {3} this {4} to"
        '
        'DestLayoutPanel
        '
        Me.DestLayoutPanel.ColumnCount = 3
        Me.DestLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.DestLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.DestLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.DestLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.DestLayoutPanel.Controls.Add(Me.slSections, 0, 0)
        Me.DestLayoutPanel.Controls.Add(Me.slCategories, 1, 0)
        Me.DestLayoutPanel.Controls.Add(Me.slComponents, 2, 0)
        Me.DestLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DestLayoutPanel.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.DestLayoutPanel.Location = New System.Drawing.Point(3, 16)
        Me.DestLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DestLayoutPanel.Name = "DestLayoutPanel"
        Me.DestLayoutPanel.Padding = New System.Windows.Forms.Padding(3)
        Me.DestLayoutPanel.RowCount = 1
        Me.DestLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.DestLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 191.0!))
        Me.DestLayoutPanel.Size = New System.Drawing.Size(663, 197)
        Me.DestLayoutPanel.TabIndex = 0
        '
        'slSections
        '
        Me.slSections.AllowEdit = False
        Me.slSections.AllowMoveCopy = False
        Me.slSections.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slSections.Location = New System.Drawing.Point(6, 6)
        Me.slSections.Name = "slSections"
        Me.slSections.Padding = New System.Windows.Forms.Padding(1)
        Me.slSections.Size = New System.Drawing.Size(213, 185)
        Me.slSections.TabIndex = 4
        Me.slSections.Text = "Sections:"
        '
        'slCategories
        '
        Me.slCategories.AllowEdit = False
        Me.slCategories.AllowMoveCopy = False
        Me.slCategories.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slCategories.Location = New System.Drawing.Point(225, 6)
        Me.slCategories.Name = "slCategories"
        Me.slCategories.Padding = New System.Windows.Forms.Padding(1)
        Me.slCategories.Size = New System.Drawing.Size(213, 185)
        Me.slCategories.TabIndex = 2
        Me.slCategories.Text = "Categories:"
        '
        'slComponents
        '
        Me.slComponents.AllowEdit = False
        Me.slComponents.AllowMoveCopy = False
        Me.slComponents.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slComponents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slComponents.Location = New System.Drawing.Point(444, 6)
        Me.slComponents.Name = "slComponents"
        Me.slComponents.Padding = New System.Windows.Forms.Padding(1)
        Me.slComponents.Size = New System.Drawing.Size(213, 185)
        Me.slComponents.TabIndex = 3
        Me.slComponents.Text = "Components:"
        '
        'lblCantContinue
        '
        Me.lblCantContinue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCantContinue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantContinue.ForeColor = System.Drawing.Color.Red
        Me.lblCantContinue.Location = New System.Drawing.Point(12, 439)
        Me.lblCantContinue.Name = "lblCantContinue"
        Me.lblCantContinue.Size = New System.Drawing.Size(513, 23)
        Me.lblCantContinue.TabIndex = 3
        Me.lblCantContinue.Text = "[Can't Continue Message]"
        Me.lblCantContinue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCantContinue.Visible = False
        '
        'InspectionMoveCopy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 471)
        Me.Controls.Add(Me.lblCantContinue)
        Me.Controls.Add(Me.MainLayoutPanel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "InspectionMoveCopy"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "InspectionMoveCopy"
        Me.MainLayoutPanel.ResumeLayout(False)
        Me.grpStepOne.ResumeLayout(False)
        Me.grpStepOne.PerformLayout()
        Me.grpCurrentItemLocation.ResumeLayout(False)
        CType(Me.dgvCurrentLoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStepTwo.ResumeLayout(False)
        Me.grpStepThree.ResumeLayout(False)
        Me.DestLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpStepOne As System.Windows.Forms.GroupBox
    Friend WithEvents grpCurrentItemLocation As System.Windows.Forms.GroupBox
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents grpStepTwo As System.Windows.Forms.GroupBox
    Friend WithEvents grpStepThree As System.Windows.Forms.GroupBox
    Friend WithEvents DestLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents slCategories As DorraNex.Common.Controls.SmartList
    Friend WithEvents slComponents As DorraNex.Common.Controls.SmartList
    Friend WithEvents dgvCurrentLoc As System.Windows.Forms.DataGridView
    Friend WithEvents cgChildren As DorraNex.Common.Controls.CheckedGrid
    Friend WithEvents colCaption As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCantContinue As Label
    Friend WithEvents slSections As DorraNex.Common.Controls.SmartList
End Class
End Namespace
