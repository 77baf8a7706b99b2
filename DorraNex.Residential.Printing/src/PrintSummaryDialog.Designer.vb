<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintSummaryDialog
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
        Me.pbsMain = New DorraNex.Common.Printing.PrintButtonStrip()
        Me.SuspendLayout()
        '
        'pbsMain
        '
        Me.pbsMain.Dock = System.Windows.Forms.DockStyle.Right
        Me.pbsMain.Location = New System.Drawing.Point(474, 10)
        Me.pbsMain.Name = "pbsMain"
        Me.pbsMain.Size = New System.Drawing.Size(114, 436)
        Me.pbsMain.TabIndex = 0
        '
        'PrintSummaryDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbsMain)
        Me.Name = "PrintSummaryDialog"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.Text = "Print Summary Report"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbsMain As DorraNex.Common.Printing.PrintButtonStrip
End Class
