Option Compare Text

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactSelectorFilter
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
        Me.MainGroupBox = New System.Windows.Forms.GroupBox
        Me.MainLayoutTable = New System.Windows.Forms.TableLayoutPanel
        Me.lblType = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New SpellCheckTextBox
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCompany = New SpellCheckTextBox
        Me.lblJobTitle = New System.Windows.Forms.Label
        Me.txtJobTitle = New SpellCheckTextBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.MainGroupBox.SuspendLayout()
        Me.MainLayoutTable.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Controls.Add(Me.MainLayoutTable)
        Me.MainGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.MainGroupBox.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.MainGroupBox.Name = "MainGroupBox"
        Me.MainGroupBox.Padding = New System.Windows.Forms.Padding(8)
        Me.MainGroupBox.Size = New System.Drawing.Size(264, 165)
        Me.MainGroupBox.TabIndex = 4
        Me.MainGroupBox.TabStop = False
        Me.MainGroupBox.Text = "Filter Contacts"
        '
        'MainLayoutTable
        '
        Me.MainLayoutTable.ColumnCount = 3
        Me.MainLayoutTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.MainLayoutTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayoutTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.MainLayoutTable.Controls.Add(Me.lblType, 0, 0)
        Me.MainLayoutTable.Controls.Add(Me.cboType, 1, 0)
        Me.MainLayoutTable.Controls.Add(Me.lblName, 0, 1)
        Me.MainLayoutTable.Controls.Add(Me.txtName, 1, 1)
        Me.MainLayoutTable.Controls.Add(Me.lblCompany, 0, 2)
        Me.MainLayoutTable.Controls.Add(Me.txtCompany, 1, 2)
        Me.MainLayoutTable.Controls.Add(Me.lblJobTitle, 0, 3)
        Me.MainLayoutTable.Controls.Add(Me.txtJobTitle, 1, 3)
        Me.MainLayoutTable.Controls.Add(Me.btnClear, 2, 4)
        Me.MainLayoutTable.Controls.Add(Me.btnApply, 1, 4)
        Me.MainLayoutTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayoutTable.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.MainLayoutTable.Location = New System.Drawing.Point(8, 21)
        Me.MainLayoutTable.Margin = New System.Windows.Forms.Padding(0)
        Me.MainLayoutTable.Name = "MainLayoutTable"
        Me.MainLayoutTable.RowCount = 5
        Me.MainLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.MainLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.MainLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.MainLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.MainLayoutTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayoutTable.Size = New System.Drawing.Size(248, 136)
        Me.MainLayoutTable.TabIndex = 4
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblType.Location = New System.Drawing.Point(0, 0)
        Me.lblType.Margin = New System.Windows.Forms.Padding(0, 0, 2, 6)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(71, 21)
        Me.lblType.TabIndex = 6
        Me.lblType.Text = "Contact Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cboType
        '
        Me.MainLayoutTable.SetColumnSpan(Me.cboType, 2)
        Me.cboType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(73, 0)
        Me.cboType.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(175, 21)
        Me.cboType.TabIndex = 5
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Location = New System.Drawing.Point(0, 27)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0, 0, 2, 6)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(71, 20)
        Me.lblName.TabIndex = 7
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtName
        '
        Me.MainLayoutTable.SetColumnSpan(Me.txtName, 2)
        Me.txtName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtName.Location = New System.Drawing.Point(73, 27)
        Me.txtName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(175, 20)
        Me.txtName.TabIndex = 3
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompany.Location = New System.Drawing.Point(0, 53)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(0, 0, 2, 6)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(71, 20)
        Me.lblCompany.TabIndex = 8
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtCompany
        '
        Me.MainLayoutTable.SetColumnSpan(Me.txtCompany, 2)
        Me.txtCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCompany.Location = New System.Drawing.Point(73, 53)
        Me.txtCompany.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(175, 20)
        Me.txtCompany.TabIndex = 4
        '
        'lblJobTitle
        '
        Me.lblJobTitle.AutoSize = True
        Me.lblJobTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblJobTitle.Location = New System.Drawing.Point(0, 79)
        Me.lblJobTitle.Margin = New System.Windows.Forms.Padding(0, 0, 2, 6)
        Me.lblJobTitle.Name = "lblJobTitle"
        Me.lblJobTitle.Size = New System.Drawing.Size(71, 20)
        Me.lblJobTitle.TabIndex = 9
        Me.lblJobTitle.Text = "Job Title"
        Me.lblJobTitle.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtJobTitle
        '
        Me.MainLayoutTable.SetColumnSpan(Me.txtJobTitle, 2)
        Me.txtJobTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtJobTitle.Location = New System.Drawing.Point(73, 79)
        Me.txtJobTitle.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.txtJobTitle.Name = "txtJobTitle"
        Me.txtJobTitle.Size = New System.Drawing.Size(175, 20)
        Me.txtJobTitle.TabIndex = 2
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(168, 108)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 24)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "Clear All"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(82, 108)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(80, 24)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'ContactSelectorFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainGroupBox)
        Me.Name = "ContactSelectorFilter"
        Me.Size = New System.Drawing.Size(264, 165)
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainLayoutTable.ResumeLayout(False)
        Me.MainLayoutTable.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MainLayoutTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents txtJobTitle As SpellCheckTextBox
    Friend WithEvents txtCompany As SpellCheckTextBox
    Friend WithEvents txtName As SpellCheckTextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblJobTitle As System.Windows.Forms.Label

End Class
End Namespace
