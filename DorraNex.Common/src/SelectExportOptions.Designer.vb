<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectExportOptions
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
        Me.chklbColumns = New System.Windows.Forms.CheckedListBox
        Me.rbComma = New System.Windows.Forms.RadioButton
        Me.rbTab = New System.Windows.Forms.RadioButton
        Me.rbCustom = New System.Windows.Forms.RadioButton
        Me.tbCustomDelimiter = New System.Windows.Forms.TextBox
        Me.cbWrapInQuotes = New System.Windows.Forms.CheckBox
        Me.cbOutputColHdrs = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.rbSelectAll = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbDeselectAll = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbWrapStringsDoubleQuotes = New System.Windows.Forms.RadioButton
        Me.rbWrapStringsSingleQuotes = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbNeverWrapUnqualifiedText = New System.Windows.Forms.RadioButton
        Me.rbAlwaysWrapUnqualifiedText = New System.Windows.Forms.RadioButton
        Me.cbConvertRTF = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.svDlg = New System.Windows.Forms.SaveFileDialog
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chklbColumns
        '
        Me.chklbColumns.CheckOnClick = True
        Me.chklbColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chklbColumns.FormattingEnabled = True
        Me.chklbColumns.Location = New System.Drawing.Point(3, 16)
        Me.chklbColumns.Name = "chklbColumns"
        Me.chklbColumns.Size = New System.Drawing.Size(172, 199)
        Me.chklbColumns.TabIndex = 2
        Me.chklbColumns.ThreeDCheckBoxes = True
        '
        'rbComma
        '
        Me.rbComma.AutoSize = True
        Me.rbComma.Checked = True
        Me.rbComma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbComma.Location = New System.Drawing.Point(3, 3)
        Me.rbComma.Name = "rbComma"
        Me.rbComma.Size = New System.Drawing.Size(60, 17)
        Me.rbComma.TabIndex = 5
        Me.rbComma.TabStop = True
        Me.rbComma.Text = "Comma"
        Me.rbComma.UseVisualStyleBackColor = True
        '
        'rbTab
        '
        Me.rbTab.AutoSize = True
        Me.rbTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbTab.Location = New System.Drawing.Point(3, 26)
        Me.rbTab.Name = "rbTab"
        Me.rbTab.Size = New System.Drawing.Size(60, 17)
        Me.rbTab.TabIndex = 6
        Me.rbTab.Text = "Tab"
        Me.rbTab.UseVisualStyleBackColor = True
        '
        'rbCustom
        '
        Me.rbCustom.AutoSize = True
        Me.rbCustom.Location = New System.Drawing.Point(3, 49)
        Me.rbCustom.Name = "rbCustom"
        Me.rbCustom.Size = New System.Drawing.Size(60, 17)
        Me.rbCustom.TabIndex = 7
        Me.rbCustom.Text = "Custom"
        Me.rbCustom.UseVisualStyleBackColor = True
        '
        'tbCustomDelimiter
        '
        Me.tbCustomDelimiter.Enabled = False
        Me.tbCustomDelimiter.Location = New System.Drawing.Point(69, 49)
        Me.tbCustomDelimiter.MaxLength = 1
        Me.tbCustomDelimiter.Name = "tbCustomDelimiter"
        Me.tbCustomDelimiter.Size = New System.Drawing.Size(23, 20)
        Me.tbCustomDelimiter.TabIndex = 8
        '
        'cbWrapInQuotes
        '
        Me.cbWrapInQuotes.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.cbWrapInQuotes, 3)
        Me.cbWrapInQuotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbWrapInQuotes.Location = New System.Drawing.Point(3, 26)
        Me.cbWrapInQuotes.Name = "cbWrapInQuotes"
        Me.cbWrapInQuotes.Size = New System.Drawing.Size(283, 17)
        Me.cbWrapInQuotes.TabIndex = 9
        Me.cbWrapInQuotes.Text = "Wrap text and dates in quotes"
        Me.cbWrapInQuotes.UseVisualStyleBackColor = True
        '
        'cbOutputColHdrs
        '
        Me.cbOutputColHdrs.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.cbOutputColHdrs, 3)
        Me.cbOutputColHdrs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbOutputColHdrs.Location = New System.Drawing.Point(3, 3)
        Me.cbOutputColHdrs.Name = "cbOutputColHdrs"
        Me.cbOutputColHdrs.Size = New System.Drawing.Size(283, 17)
        Me.cbOutputColHdrs.TabIndex = 10
        Me.cbOutputColHdrs.Text = "Write column headers to first row"
        Me.cbOutputColHdrs.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 2, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(497, 380)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(190, 325)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Export Data:"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.rbSelectAll, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.GroupBox4, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rbDeselectAll, 0, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(184, 306)
        Me.TableLayoutPanel4.TabIndex = 6
        '
        'rbSelectAll
        '
        Me.rbSelectAll.AutoSize = True
        Me.rbSelectAll.Checked = True
        Me.rbSelectAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbSelectAll.Location = New System.Drawing.Point(95, 270)
        Me.rbSelectAll.Name = "rbSelectAll"
        Me.rbSelectAll.Size = New System.Drawing.Size(86, 33)
        Me.rbSelectAll.TabIndex = 5
        Me.rbSelectAll.TabStop = True
        Me.rbSelectAll.Text = "Select All"
        Me.rbSelectAll.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.GroupBox4, 2)
        Me.GroupBox4.Controls.Add(Me.chklbColumns)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 33)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(178, 231)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Choose Fields to Export:"
        '
        'rbDeselectAll
        '
        Me.rbDeselectAll.AutoSize = True
        Me.rbDeselectAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbDeselectAll.Location = New System.Drawing.Point(3, 270)
        Me.rbDeselectAll.Name = "rbDeselectAll"
        Me.rbDeselectAll.Size = New System.Drawing.Size(86, 33)
        Me.rbDeselectAll.TabIndex = 4
        Me.rbDeselectAll.Text = "Deselect All"
        Me.rbDeselectAll.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.GroupBox3, 2)
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(199, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(295, 223)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Options:"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.cbOutputColHdrs, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cbWrapInQuotes, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel1, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.cbConvertRTF, 1, 4)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 6
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(289, 204)
        Me.TableLayoutPanel3.TabIndex = 13
        '
        'Panel1
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.rbWrapStringsDoubleQuotes)
        Me.Panel1.Controls.Add(Me.rbWrapStringsSingleQuotes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(23, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(263, 50)
        Me.Panel1.TabIndex = 17
        '
        'rbWrapStringsDoubleQuotes
        '
        Me.rbWrapStringsDoubleQuotes.AutoSize = True
        Me.rbWrapStringsDoubleQuotes.Checked = True
        Me.rbWrapStringsDoubleQuotes.Enabled = False
        Me.rbWrapStringsDoubleQuotes.Location = New System.Drawing.Point(3, 3)
        Me.rbWrapStringsDoubleQuotes.Name = "rbWrapStringsDoubleQuotes"
        Me.rbWrapStringsDoubleQuotes.Size = New System.Drawing.Size(114, 17)
        Me.rbWrapStringsDoubleQuotes.TabIndex = 11
        Me.rbWrapStringsDoubleQuotes.TabStop = True
        Me.rbWrapStringsDoubleQuotes.Text = "Use double quotes"
        Me.rbWrapStringsDoubleQuotes.UseVisualStyleBackColor = True
        '
        'rbWrapStringsSingleQuotes
        '
        Me.rbWrapStringsSingleQuotes.AutoSize = True
        Me.rbWrapStringsSingleQuotes.Enabled = False
        Me.rbWrapStringsSingleQuotes.Location = New System.Drawing.Point(3, 26)
        Me.rbWrapStringsSingleQuotes.Name = "rbWrapStringsSingleQuotes"
        Me.rbWrapStringsSingleQuotes.Size = New System.Drawing.Size(109, 17)
        Me.rbWrapStringsSingleQuotes.TabIndex = 12
        Me.rbWrapStringsSingleQuotes.Text = "Use single quotes"
        Me.rbWrapStringsSingleQuotes.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.rbNeverWrapUnqualifiedText)
        Me.Panel2.Controls.Add(Me.rbAlwaysWrapUnqualifiedText)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(23, 105)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(263, 50)
        Me.Panel2.TabIndex = 18
        '
        'rbNeverWrapUnqualifiedText
        '
        Me.rbNeverWrapUnqualifiedText.AutoSize = True
        Me.rbNeverWrapUnqualifiedText.Location = New System.Drawing.Point(3, 23)
        Me.rbNeverWrapUnqualifiedText.Name = "rbNeverWrapUnqualifiedText"
        Me.rbNeverWrapUnqualifiedText.Size = New System.Drawing.Size(240, 17)
        Me.rbNeverWrapUnqualifiedText.TabIndex = 15
        Me.rbNeverWrapUnqualifiedText.TabStop = True
        Me.rbNeverWrapUnqualifiedText.Text = "Never wrap text containing control characters"
        Me.rbNeverWrapUnqualifiedText.UseVisualStyleBackColor = True
        '
        'rbAlwaysWrapUnqualifiedText
        '
        Me.rbAlwaysWrapUnqualifiedText.AutoSize = True
        Me.rbAlwaysWrapUnqualifiedText.Checked = True
        Me.rbAlwaysWrapUnqualifiedText.Location = New System.Drawing.Point(3, 3)
        Me.rbAlwaysWrapUnqualifiedText.Name = "rbAlwaysWrapUnqualifiedText"
        Me.rbAlwaysWrapUnqualifiedText.Size = New System.Drawing.Size(244, 17)
        Me.rbAlwaysWrapUnqualifiedText.TabIndex = 16
        Me.rbAlwaysWrapUnqualifiedText.TabStop = True
        Me.rbAlwaysWrapUnqualifiedText.Text = "Always wrap text containing control characters"
        Me.rbAlwaysWrapUnqualifiedText.UseVisualStyleBackColor = True
        '
        'cbConvertRTF
        '
        Me.cbConvertRTF.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.cbConvertRTF, 3)
        Me.cbConvertRTF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbConvertRTF.Location = New System.Drawing.Point(3, 161)
        Me.cbConvertRTF.Name = "cbConvertRTF"
        Me.cbConvertRTF.Size = New System.Drawing.Size(283, 40)
        Me.cbConvertRTF.TabIndex = 14
        Me.cbConvertRTF.Text = "Convert Rich Text to Standard Text"
        Me.cbConvertRTF.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.GroupBox2, 2)
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(199, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(295, 96)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Delimiters:"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.rbCustom, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.rbComma, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.tbCustomDelimiter, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.rbTab, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(289, 77)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(36, 10)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 3
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(117, 10)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnCancel)
        Me.Panel3.Controls.Add(Me.btnExport)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(290, 334)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(204, 43)
        Me.Panel3.TabIndex = 5
        '
        'SelectExportOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 384)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SelectExportOptions"
        Me.Text = "Export to File"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chklbColumns As System.Windows.Forms.CheckedListBox
    Friend WithEvents rbComma As System.Windows.Forms.RadioButton
    Friend WithEvents rbTab As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustom As System.Windows.Forms.RadioButton
    Friend WithEvents tbCustomDelimiter As System.Windows.Forms.TextBox
    Friend WithEvents cbWrapInQuotes As System.Windows.Forms.CheckBox
    Friend WithEvents cbOutputColHdrs As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rbWrapStringsSingleQuotes As System.Windows.Forms.RadioButton
    Friend WithEvents rbWrapStringsDoubleQuotes As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeselectAll As System.Windows.Forms.RadioButton
    Friend WithEvents svDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cbConvertRTF As System.Windows.Forms.CheckBox
    Friend WithEvents rbNeverWrapUnqualifiedText As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlwaysWrapUnqualifiedText As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
