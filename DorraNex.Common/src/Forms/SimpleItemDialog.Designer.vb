Option Compare Text

Namespace Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimpleItemDialog
    Inherits BaseForms.ItemEditDialogBase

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
        Me.tbName = New DorraNex.Common.Controls.SpellCheckTextBox
        Me.MainGroupBox = New System.Windows.Forms.GroupBox
        Me.MainGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbName
        '
        Me.tbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbName.Location = New System.Drawing.Point(10, 19)
        Me.tbName.Margin = New System.Windows.Forms.Padding(10, 6, 10, 6)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(373, 20)
        Me.tbName.TabIndex = 0
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGroupBox.Controls.Add(Me.tbName)
        Me.MainGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MainGroupBox.Location = New System.Drawing.Point(9, 9)
        Me.MainGroupBox.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.MainGroupBox.Name = "MainGroupBox"
        Me.MainGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.MainGroupBox.Size = New System.Drawing.Size(393, 56)
        Me.MainGroupBox.TabIndex = 0
        Me.MainGroupBox.TabStop = False
        Me.MainGroupBox.Text = "Enter a new name for the {0}"
        '
        'SimpleItemDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 106)
        Me.Controls.Add(Me.MainGroupBox)
        Me.Name = "SimpleItemDialog"
        Me.Controls.SetChildIndex(Me.MainGroupBox, 0)
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Protected Friend WithEvents tbName As Common.Controls.SpellCheckTextBox
End Class

End Namespace
