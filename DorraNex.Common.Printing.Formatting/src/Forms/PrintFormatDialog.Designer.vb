Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintFormatDialog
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
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnSaveAs = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.grpPreset = New System.Windows.Forms.GroupBox
        Me.cboPresetName = New System.Windows.Forms.ComboBox
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.pfeMain = New DorraNex.Common.Printing.Formatting.Controls.PrintFormatEditor
        Me.grpPreset.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.CausesValidation = False
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(540, 20)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0, 0, 6, 10)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(64, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAs.CausesValidation = False
        Me.btnSaveAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAs.Location = New System.Drawing.Point(472, 20)
        Me.btnSaveAs.Margin = New System.Windows.Forms.Padding(0, 0, 6, 10)
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Size = New System.Drawing.Size(64, 23)
        Me.btnSaveAs.TabIndex = 2
        Me.btnSaveAs.Text = "Save As..."
        Me.btnSaveAs.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(543, 540)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 0, 6, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.btnClose.Size = New System.Drawing.Size(80, 24)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.CausesValidation = False
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(404, 20)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0, 0, 6, 10)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'grpPreset
        '
        Me.grpPreset.CausesValidation = False
        Me.grpPreset.Controls.Add(Me.cboPresetName)
        Me.grpPreset.Controls.Add(Me.btnDelete)
        Me.grpPreset.Controls.Add(Me.btnSaveAs)
        Me.grpPreset.Controls.Add(Me.btnSave)
        Me.grpPreset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPreset.Location = New System.Drawing.Point(9, 11)
        Me.grpPreset.Margin = New System.Windows.Forms.Padding(8, 10, 8, 3)
        Me.grpPreset.Name = "grpPreset"
        Me.grpPreset.Padding = New System.Windows.Forms.Padding(8, 6, 8, 8)
        Me.grpPreset.Size = New System.Drawing.Size(613, 52)
        Me.grpPreset.TabIndex = 4
        Me.grpPreset.TabStop = False
        Me.grpPreset.Text = "Formatting Preset Name"
        '
        'cboPresetName
        '
        Me.cboPresetName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPresetName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPresetName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPresetName.DisplayMember = "Name"
        Me.cboPresetName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPresetName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPresetName.FormattingEnabled = True
        Me.cboPresetName.Location = New System.Drawing.Point(10, 21)
        Me.cboPresetName.Name = "cboPresetName"
        Me.cboPresetName.Size = New System.Drawing.Size(389, 21)
        Me.cboPresetName.TabIndex = 0
        Me.cboPresetName.ValueMember = "ID"
        '
        'pfeMain
        '
        Me.pfeMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pfeMain.Location = New System.Drawing.Point(9, 64)
        Me.pfeMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pfeMain.Name = "pfeMain"
        Me.pfeMain.Size = New System.Drawing.Size(614, 468)
        Me.pfeMain.TabIndex = 1
        '
        'PrintFormatDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pfeMain)
        Me.Controls.Add(Me.grpPreset)
        Me.Name = "PrintFormatDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Formatting Options"
        Me.grpPreset.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents pfeMain As DorraNex.Common.Printing.Formatting.Controls.PrintFormatEditor
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSaveAs As System.Windows.Forms.Button
    Friend WithEvents grpPreset As System.Windows.Forms.GroupBox
    Friend WithEvents cboPresetName As System.Windows.Forms.ComboBox
    Friend WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
End Class
End Namespace
