Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefineNarrativeTypeDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.chkOverrideNarrative = New System.Windows.Forms.CheckBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.tbName = New DorraNex.Common.Controls.SpellCheckTextBox
        Me.btnColor = New System.Windows.Forms.Button
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.chkIncludeInSummary = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 1, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(202, 131)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.chkOverrideNarrative, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblColor, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblName, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tbName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnColor, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblInstructions, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.chkIncludeInSummary, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 14)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(190, 111)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'chkOverrideNarrative
        '
        Me.chkOverrideNarrative.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkOverrideNarrative, 3)
        Me.chkOverrideNarrative.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkOverrideNarrative.Location = New System.Drawing.Point(12, 60)
        Me.chkOverrideNarrative.Margin = New System.Windows.Forms.Padding(12, 0, 0, 8)
        Me.chkOverrideNarrative.Name = "chkOverrideNarrative"
        Me.chkOverrideNarrative.Size = New System.Drawing.Size(178, 17)
        Me.chkOverrideNarrative.TabIndex = 6
        Me.chkOverrideNarrative.Text = "Override Narrative Color"
        Me.chkOverrideNarrative.UseVisualStyleBackColor = True
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblColor.Location = New System.Drawing.Point(0, 28)
        Me.lblColor.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(38, 24)
        Me.lblColor.TabIndex = 2
        Me.lblColor.Text = "Color:"
        Me.lblColor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Location = New System.Drawing.Point(0, 0)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(38, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbName
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.tbName, 2)
        Me.tbName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbName.Location = New System.Drawing.Point(38, 0)
        Me.tbName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(152, 20)
        Me.tbName.TabIndex = 1
        '
        'btnColor
        '
        Me.btnColor.BackColor = System.Drawing.Color.Black
        Me.btnColor.Location = New System.Drawing.Point(38, 28)
        Me.btnColor.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(36, 24)
        Me.btnColor.TabIndex = 3
        Me.btnColor.UseVisualStyleBackColor = False
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInstructions.Location = New System.Drawing.Point(74, 28)
        Me.lblInstructions.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(116, 24)
        Me.lblInstructions.TabIndex = 4
        Me.lblInstructions.Text = "(Click to change)"
        Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkIncludeInSummary
        '
        Me.chkIncludeInSummary.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkIncludeInSummary, 3)
        Me.chkIncludeInSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkIncludeInSummary.Location = New System.Drawing.Point(12, 85)
        Me.chkIncludeInSummary.Margin = New System.Windows.Forms.Padding(12, 0, 0, 8)
        Me.chkIncludeInSummary.Name = "chkIncludeInSummary"
        Me.chkIncludeInSummary.Size = New System.Drawing.Size(178, 17)
        Me.chkIncludeInSummary.TabIndex = 5
        Me.chkIncludeInSummary.Text = "Include in Summary Report"
        Me.chkIncludeInSummary.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(54, 137)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(134, 137)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DefineNarrativeTypeDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(214, 167)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "DefineNarrativeTypeDialog"
        Me.Text = " Define Narrative Type"
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents tbName As DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents chkIncludeInSummary As System.Windows.Forms.CheckBox
    Friend WithEvents chkOverrideNarrative As System.Windows.Forms.CheckBox
End Class
End Namespace
