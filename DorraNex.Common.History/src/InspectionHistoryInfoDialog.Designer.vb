<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionHistoryInfoDialog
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
        Me.MainInspectionHistoryEditor = New InspectionHistoryEditor
        Me.SuspendLayout()
        '
        'MainInspectionHistoryEditor
        '
        Me.MainInspectionHistoryEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainInspectionHistoryEditor.Location = New System.Drawing.Point(0, 0)
        Me.MainInspectionHistoryEditor.Name = "MainInspectionHistoryEditor"
        Me.MainInspectionHistoryEditor.Size = New System.Drawing.Size(721, 550)
        Me.MainInspectionHistoryEditor.TabIndex = 5
        '
        'InspectionHistoryInfoDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(721, 588)
        Me.Controls.Add(Me.MainInspectionHistoryEditor)
        Me.Name = "InspectionHistoryInfoDialog"
        Me.Text = "InspectionHistoryInfoDialog"
        Me.Controls.SetChildIndex(Me.MainInspectionHistoryEditor, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainInspectionHistoryEditor As DorraNex.Common.History.InspectionHistoryEditor
End Class
