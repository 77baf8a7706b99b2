Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintFormatObjectEditor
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
        Me.pnlOptions = New System.Windows.Forms.Panel
        Me.grpVisible = New System.Windows.Forms.GroupBox
        Me.cboVisible = New System.Windows.Forms.ComboBox
        Me.grpPadding = New System.Windows.Forms.GroupBox
        Me.tblPadding = New System.Windows.Forms.TableLayoutPanel
        Me.numPadAfter = New System.Windows.Forms.NumericUpDown
        Me.lblPadDiv = New System.Windows.Forms.Label
        Me.numPadBefore = New System.Windows.Forms.NumericUpDown
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.tblColor = New System.Windows.Forms.TableLayoutPanel
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.btnBackColor = New System.Windows.Forms.Button
        Me.lblColorDiv = New System.Windows.Forms.Label
        Me.btnForeColor = New System.Windows.Forms.Button
        Me.grpAlign = New System.Windows.Forms.GroupBox
        Me.cboAlign = New System.Windows.Forms.ComboBox
        Me.grpFont = New System.Windows.Forms.GroupBox
        Me.tblFont = New System.Windows.Forms.TableLayoutPanel
        Me.lblFontPreview = New System.Windows.Forms.Label
        Me.btnEditFont = New System.Windows.Forms.Button
        Me.grpText = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtText = New System.Windows.Forms.TextBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.pnlOptions.SuspendLayout()
        Me.grpVisible.SuspendLayout()
        Me.grpPadding.SuspendLayout()
        Me.tblPadding.SuspendLayout()
        CType(Me.numPadAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPadBefore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpColor.SuspendLayout()
        Me.tblColor.SuspendLayout()
        Me.grpAlign.SuspendLayout()
        Me.grpFont.SuspendLayout()
        Me.tblFont.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlOptions
        '
        Me.pnlOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlOptions.AutoScroll = True
        Me.pnlOptions.Controls.Add(Me.grpVisible)
        Me.pnlOptions.Controls.Add(Me.grpPadding)
        Me.pnlOptions.Controls.Add(Me.grpColor)
        Me.pnlOptions.Controls.Add(Me.grpAlign)
        Me.pnlOptions.Controls.Add(Me.grpFont)
        Me.pnlOptions.Controls.Add(Me.grpText)
        Me.pnlOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlOptions.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(424, 449)
        Me.pnlOptions.TabIndex = 0
        '
        'grpVisible
        '
        Me.grpVisible.Controls.Add(Me.cboVisible)
        Me.grpVisible.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpVisible.Location = New System.Drawing.Point(0, 336)
        Me.grpVisible.Margin = New System.Windows.Forms.Padding(0)
        Me.grpVisible.Name = "grpVisible"
        Me.grpVisible.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpVisible.Size = New System.Drawing.Size(424, 50)
        Me.grpVisible.TabIndex = 7
        Me.grpVisible.TabStop = False
        Me.grpVisible.Text = "Visibility:"
        '
        'cboVisible
        '
        Me.cboVisible.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboVisible.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVisible.FormattingEnabled = True
        Me.cboVisible.Location = New System.Drawing.Point(8, 17)
        Me.cboVisible.Name = "cboVisible"
        Me.cboVisible.Size = New System.Drawing.Size(408, 21)
        Me.cboVisible.TabIndex = 0
        '
        'grpPadding
        '
        Me.grpPadding.Controls.Add(Me.tblPadding)
        Me.grpPadding.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpPadding.Location = New System.Drawing.Point(0, 288)
        Me.grpPadding.Margin = New System.Windows.Forms.Padding(0)
        Me.grpPadding.Name = "grpPadding"
        Me.grpPadding.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpPadding.Size = New System.Drawing.Size(424, 48)
        Me.grpPadding.TabIndex = 9
        Me.grpPadding.TabStop = False
        Me.grpPadding.Text = "Spacing Above / Below:"
        '
        'tblPadding
        '
        Me.tblPadding.ColumnCount = 3
        Me.tblPadding.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblPadding.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblPadding.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblPadding.Controls.Add(Me.numPadAfter, 2, 0)
        Me.tblPadding.Controls.Add(Me.lblPadDiv, 1, 0)
        Me.tblPadding.Controls.Add(Me.numPadBefore, 0, 0)
        Me.tblPadding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblPadding.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblPadding.Location = New System.Drawing.Point(8, 17)
        Me.tblPadding.Margin = New System.Windows.Forms.Padding(0)
        Me.tblPadding.Name = "tblPadding"
        Me.tblPadding.RowCount = 2
        Me.tblPadding.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblPadding.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblPadding.Size = New System.Drawing.Size(408, 23)
        Me.tblPadding.TabIndex = 0
        '
        'numPadAfter
        '
        Me.numPadAfter.DecimalPlaces = 3
        Me.numPadAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numPadAfter.Increment = New Decimal(New Integer() {125, 0, 0, 196608})
        Me.numPadAfter.Location = New System.Drawing.Point(214, 0)
        Me.numPadAfter.Margin = New System.Windows.Forms.Padding(0)
        Me.numPadAfter.Name = "numPadAfter"
        Me.numPadAfter.Size = New System.Drawing.Size(194, 20)
        Me.numPadAfter.TabIndex = 5
        Me.numPadAfter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPadDiv
        '
        Me.lblPadDiv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPadDiv.Location = New System.Drawing.Point(194, 0)
        Me.lblPadDiv.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPadDiv.Name = "lblPadDiv"
        Me.lblPadDiv.Size = New System.Drawing.Size(20, 22)
        Me.lblPadDiv.TabIndex = 3
        Me.lblPadDiv.Text = "/"
        Me.lblPadDiv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numPadBefore
        '
        Me.numPadBefore.DecimalPlaces = 3
        Me.numPadBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.numPadBefore.Increment = New Decimal(New Integer() {125, 0, 0, 196608})
        Me.numPadBefore.Location = New System.Drawing.Point(0, 0)
        Me.numPadBefore.Margin = New System.Windows.Forms.Padding(0)
        Me.numPadBefore.Name = "numPadBefore"
        Me.numPadBefore.Size = New System.Drawing.Size(194, 20)
        Me.numPadBefore.TabIndex = 4
        Me.numPadBefore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.tblColor)
        Me.grpColor.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpColor.Location = New System.Drawing.Point(0, 230)
        Me.grpColor.Margin = New System.Windows.Forms.Padding(0)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpColor.Size = New System.Drawing.Size(424, 58)
        Me.grpColor.TabIndex = 10
        Me.grpColor.TabStop = False
        Me.grpColor.Text = "Fore Color:"
        '
        'tblColor
        '
        Me.tblColor.ColumnCount = 4
        Me.tblColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblColor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblColor.Controls.Add(Me.lblInstructions, 1, 0)
        Me.tblColor.Controls.Add(Me.btnBackColor, 3, 0)
        Me.tblColor.Controls.Add(Me.lblColorDiv, 2, 0)
        Me.tblColor.Controls.Add(Me.btnForeColor, 0, 0)
        Me.tblColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblColor.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblColor.Location = New System.Drawing.Point(8, 17)
        Me.tblColor.Margin = New System.Windows.Forms.Padding(0)
        Me.tblColor.Name = "tblColor"
        Me.tblColor.RowCount = 2
        Me.tblColor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tblColor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblColor.Size = New System.Drawing.Size(408, 33)
        Me.tblColor.TabIndex = 1
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInstructions.Location = New System.Drawing.Point(36, 0)
        Me.lblInstructions.Margin = New System.Windows.Forms.Padding(0)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(318, 32)
        Me.lblInstructions.TabIndex = 6
        Me.lblInstructions.Text = "(Click to change)"
        Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBackColor
        '
        Me.btnBackColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackColor.Location = New System.Drawing.Point(372, 4)
        Me.btnBackColor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(36, 24)
        Me.btnBackColor.TabIndex = 5
        Me.btnBackColor.UseVisualStyleBackColor = True
        Me.btnBackColor.Visible = False
        '
        'lblColorDiv
        '
        Me.lblColorDiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblColorDiv.AutoSize = True
        Me.lblColorDiv.Location = New System.Drawing.Point(357, 9)
        Me.lblColorDiv.Name = "lblColorDiv"
        Me.lblColorDiv.Size = New System.Drawing.Size(12, 13)
        Me.lblColorDiv.TabIndex = 3
        Me.lblColorDiv.Text = "/"
        Me.lblColorDiv.Visible = False
        '
        'btnForeColor
        '
        Me.btnForeColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnForeColor.BackColor = System.Drawing.Color.Black
        Me.btnForeColor.Location = New System.Drawing.Point(0, 4)
        Me.btnForeColor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnForeColor.Name = "btnForeColor"
        Me.btnForeColor.Size = New System.Drawing.Size(36, 24)
        Me.btnForeColor.TabIndex = 4
        Me.btnForeColor.UseVisualStyleBackColor = False
        '
        'grpAlign
        '
        Me.grpAlign.Controls.Add(Me.cboAlign)
        Me.grpAlign.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpAlign.Location = New System.Drawing.Point(0, 180)
        Me.grpAlign.Margin = New System.Windows.Forms.Padding(0)
        Me.grpAlign.Name = "grpAlign"
        Me.grpAlign.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpAlign.Size = New System.Drawing.Size(424, 50)
        Me.grpAlign.TabIndex = 12
        Me.grpAlign.TabStop = False
        Me.grpAlign.Text = "Alignment:"
        '
        'cboAlign
        '
        Me.cboAlign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlign.FormattingEnabled = True
        Me.cboAlign.Location = New System.Drawing.Point(8, 17)
        Me.cboAlign.Name = "cboAlign"
        Me.cboAlign.Size = New System.Drawing.Size(408, 21)
        Me.cboAlign.TabIndex = 0
        '
        'grpFont
        '
        Me.grpFont.Controls.Add(Me.tblFont)
        Me.grpFont.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpFont.Location = New System.Drawing.Point(0, 100)
        Me.grpFont.Margin = New System.Windows.Forms.Padding(0)
        Me.grpFont.Name = "grpFont"
        Me.grpFont.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpFont.Size = New System.Drawing.Size(424, 80)
        Me.grpFont.TabIndex = 11
        Me.grpFont.TabStop = False
        Me.grpFont.Text = "Font:"
        '
        'tblFont
        '
        Me.tblFont.ColumnCount = 3
        Me.tblFont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblFont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tblFont.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblFont.Controls.Add(Me.lblFontPreview, 0, 0)
        Me.tblFont.Controls.Add(Me.btnEditFont, 2, 0)
        Me.tblFont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblFont.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblFont.Location = New System.Drawing.Point(8, 17)
        Me.tblFont.Margin = New System.Windows.Forms.Padding(0)
        Me.tblFont.Name = "tblFont"
        Me.tblFont.RowCount = 1
        Me.tblFont.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblFont.Size = New System.Drawing.Size(408, 55)
        Me.tblFont.TabIndex = 0
        '
        'lblFontPreview
        '
        Me.lblFontPreview.AutoEllipsis = True
        Me.lblFontPreview.BackColor = System.Drawing.SystemColors.Window
        Me.lblFontPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFontPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFontPreview.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontPreview.Location = New System.Drawing.Point(0, 0)
        Me.lblFontPreview.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFontPreview.Name = "lblFontPreview"
        Me.lblFontPreview.Size = New System.Drawing.Size(305, 55)
        Me.lblFontPreview.TabIndex = 0
        Me.lblFontPreview.Text = "Font Preview"
        Me.lblFontPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEditFont
        '
        Me.btnEditFont.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnEditFont.Location = New System.Drawing.Point(313, 16)
        Me.btnEditFont.Margin = New System.Windows.Forms.Padding(0, 16, 0, 16)
        Me.btnEditFont.Name = "btnEditFont"
        Me.btnEditFont.Size = New System.Drawing.Size(95, 23)
        Me.btnEditFont.TabIndex = 1
        Me.btnEditFont.Text = "Change Font..."
        Me.btnEditFont.UseVisualStyleBackColor = True
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.Label1)
        Me.grpText.Controls.Add(Me.txtText)
        Me.grpText.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpText.Location = New System.Drawing.Point(0, 0)
        Me.grpText.Margin = New System.Windows.Forms.Padding(0)
        Me.grpText.Name = "grpText"
        Me.grpText.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpText.Size = New System.Drawing.Size(424, 100)
        Me.grpText.TabIndex = 14
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text/Heading:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 43)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(408, 49)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = "Comments: {0}"
        Me.Label1.Text = "Comments:"
        '
        'txtText
        '
        Me.txtText.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtText.Location = New System.Drawing.Point(8, 17)
        Me.txtText.Margin = New System.Windows.Forms.Padding(0)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(408, 20)
        Me.txtText.TabIndex = 0
        '
        'btnReset
        '
        Me.btnReset.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnReset.Location = New System.Drawing.Point(0, 450)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(424, 26)
        Me.btnReset.TabIndex = 15
        Me.btnReset.Text = "Reset this object to the defaults"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'PrintFormatObjectEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.btnReset)
        Me.Name = "PrintFormatObjectEditor"
        Me.Size = New System.Drawing.Size(424, 476)
        Me.pnlOptions.ResumeLayout(False)
        Me.grpVisible.ResumeLayout(False)
        Me.grpPadding.ResumeLayout(False)
        Me.tblPadding.ResumeLayout(False)
        CType(Me.numPadAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPadBefore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpColor.ResumeLayout(False)
        Me.tblColor.ResumeLayout(False)
        Me.tblColor.PerformLayout()
        Me.grpAlign.ResumeLayout(False)
        Me.grpFont.ResumeLayout(False)
        Me.tblFont.ResumeLayout(False)
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents grpVisible As System.Windows.Forms.GroupBox
    Friend WithEvents grpFont As System.Windows.Forms.GroupBox
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents grpPadding As System.Windows.Forms.GroupBox
    Friend WithEvents cboVisible As System.Windows.Forms.ComboBox
    Friend WithEvents grpAlign As System.Windows.Forms.GroupBox
    Friend WithEvents cboAlign As System.Windows.Forms.ComboBox
    Friend WithEvents tblColor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblColorDiv As System.Windows.Forms.Label
    Friend WithEvents tblPadding As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents numPadAfter As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPadDiv As System.Windows.Forms.Label
    Friend WithEvents numPadBefore As System.Windows.Forms.NumericUpDown
    Friend WithEvents tblFont As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFontPreview As System.Windows.Forms.Label
    Friend WithEvents btnEditFont As System.Windows.Forms.Button
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents btnBackColor As System.Windows.Forms.Button
    Friend WithEvents btnForeColor As System.Windows.Forms.Button
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents lblInstructions As System.Windows.Forms.Label

End Class
End Namespace
