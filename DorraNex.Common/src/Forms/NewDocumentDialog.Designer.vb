Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewDocumentDialog
    Inherits DorraNex.Common.Forms.BaseForms.ItemEditDialogBase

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
        Me.grpName = New System.Windows.Forms.GroupBox()
        Me.tbName = New DorraNex.Common.Controls.SpellCheckTextBox()
        Me.tblContentType = New System.Windows.Forms.TableLayoutPanel()
        Me.rbExternal = New System.Windows.Forms.RadioButton()
        Me.rbInternal = New System.Windows.Forms.RadioButton()
        Me.efpMain = New DorraNex.Common.Controls.ExternalFilePicker()
        Me.grpType = New System.Windows.Forms.GroupBox()
        Me.grpName.SuspendLayout()
        Me.tblContentType.SuspendLayout()
        Me.grpType.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpName
        '
        Me.grpName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpName.Controls.Add(Me.tbName)
        Me.grpName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpName.Location = New System.Drawing.Point(12, 9)
        Me.grpName.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.grpName.Name = "grpName"
        Me.grpName.Padding = New System.Windows.Forms.Padding(0)
        Me.grpName.Size = New System.Drawing.Size(404, 56)
        Me.grpName.TabIndex = 5
        Me.grpName.TabStop = False
        Me.grpName.Text = "Enter a new name for the {0}"
        '
        'tbName
        '
        Me.tbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbName.Location = New System.Drawing.Point(10, 19)
        Me.tbName.Margin = New System.Windows.Forms.Padding(10, 6, 10, 6)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(384, 20)
        Me.tbName.TabIndex = 0
        '
        'tblContentType
        '
        Me.tblContentType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblContentType.ColumnCount = 2
        Me.tblContentType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblContentType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblContentType.Controls.Add(Me.rbExternal, 0, 1)
        Me.tblContentType.Controls.Add(Me.rbInternal, 0, 0)
        Me.tblContentType.Controls.Add(Me.efpMain, 1, 2)
        Me.tblContentType.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblContentType.Location = New System.Drawing.Point(10, 19)
        Me.tblContentType.Margin = New System.Windows.Forms.Padding(10, 6, 10, 6)
        Me.tblContentType.Name = "tblContentType"
        Me.tblContentType.RowCount = 3
        Me.tblContentType.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContentType.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContentType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblContentType.Size = New System.Drawing.Size(385, 102)
        Me.tblContentType.TabIndex = 6
        '
        'rbExternal
        '
        Me.rbExternal.AutoSize = True
        Me.tblContentType.SetColumnSpan(Me.rbExternal, 2)
        Me.rbExternal.Location = New System.Drawing.Point(0, 26)
        Me.rbExternal.Margin = New System.Windows.Forms.Padding(0, 9, 0, 0)
        Me.rbExternal.Name = "rbExternal"
        Me.rbExternal.Size = New System.Drawing.Size(143, 17)
        Me.rbExternal.TabIndex = 0
        Me.rbExternal.Text = "come from an existing file"
        Me.rbExternal.UseVisualStyleBackColor = True
        '
        'rbInternal
        '
        Me.rbInternal.AutoSize = True
        Me.rbInternal.Checked = True
        Me.tblContentType.SetColumnSpan(Me.rbInternal, 2)
        Me.rbInternal.Location = New System.Drawing.Point(0, 0)
        Me.rbInternal.Margin = New System.Windows.Forms.Padding(0)
        Me.rbInternal.Name = "rbInternal"
        Me.rbInternal.Size = New System.Drawing.Size(120, 17)
        Me.rbInternal.TabIndex = 1
        Me.rbInternal.TabStop = True
        Me.rbInternal.Text = "be entered manually"
        Me.rbInternal.UseVisualStyleBackColor = True
        '
        'efpMain
        '
        Me.efpMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.efpMain.Enabled = False
        Me.efpMain.Location = New System.Drawing.Point(20, 46)
        Me.efpMain.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.efpMain.Name = "efpMain"
        Me.efpMain.Size = New System.Drawing.Size(362, 51)
        Me.efpMain.TabIndex = 2
        '
        'grpType
        '
        Me.grpType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpType.Controls.Add(Me.tblContentType)
        Me.grpType.ForeColor = System.Drawing.Color.Black
        Me.grpType.Location = New System.Drawing.Point(12, 71)
        Me.grpType.Margin = New System.Windows.Forms.Padding(0, 3, 0, 6)
        Me.grpType.Name = "grpType"
        Me.grpType.Padding = New System.Windows.Forms.Padding(0)
        Me.grpType.Size = New System.Drawing.Size(404, 127)
        Me.grpType.TabIndex = 7
        Me.grpType.TabStop = False
        Me.grpType.Text = "The content of this {0} will..."
        '
        'NewDocumentDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 251)
        Me.Controls.Add(Me.grpType)
        Me.Controls.Add(Me.grpName)
        Me.Name = "NewDocumentDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Add Document"
        Me.Controls.SetChildIndex(Me.grpName, 0)
        Me.Controls.SetChildIndex(Me.grpType, 0)
        Me.grpName.ResumeLayout(False)
        Me.tblContentType.ResumeLayout(False)
        Me.tblContentType.PerformLayout()
        Me.grpType.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents grpName As System.Windows.Forms.GroupBox
    Protected Friend WithEvents tbName As DorraNex.Common.Controls.SpellCheckTextBox
    Friend WithEvents tblContentType As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rbExternal As System.Windows.Forms.RadioButton
    Friend WithEvents rbInternal As System.Windows.Forms.RadioButton
    Friend WithEvents efpMain As DorraNex.Common.Controls.ExternalFilePicker
    Friend WithEvents grpType As System.Windows.Forms.GroupBox

End Class
End Namespace
