Namespace Forms.InspectionForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionInfoDialog
    Inherits DorraNex.Common.Forms.BaseForms.ItemEditDialogBase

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InspectionInfoDialog))
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainInspectionInfoEditor = New DorraNex.Residential.Controls.InspectionInfoEditor
        Me.SuspendLayout()
        '
        'MainInspectionInfoEditor
        '
        Me.MainInspectionInfoEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainInspectionInfoEditor.Location = New System.Drawing.Point(12, 12)
        Me.MainInspectionInfoEditor.Name = "MainInspectionInfoEditor"
        Me.MainInspectionInfoEditor.Size = New System.Drawing.Size(719, 536)
        Me.MainInspectionInfoEditor.TabIndex = 5
        '
        'InspectionInfoDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(741, 589)
        Me.Controls.Add(Me.MainInspectionInfoEditor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(749, 623)
        Me.Name = "InspectionInfoDialog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "[Add/Edit Inspection]"
        Me.Controls.SetChildIndex(Me.MainInspectionInfoEditor, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents MainInspectionInfoEditor As DorraNex.Residential.Controls.InspectionInfoEditor
End Class
End Namespace
