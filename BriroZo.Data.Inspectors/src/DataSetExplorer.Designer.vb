<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataSetExplorer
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
        Me.lbTables = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'lbTables
        '
        Me.lbTables.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbTables.FormattingEnabled = True
        Me.lbTables.IntegralHeight = False
        Me.lbTables.Location = New System.Drawing.Point(0, 0)
        Me.lbTables.Name = "lbTables"
        Me.lbTables.Size = New System.Drawing.Size(122, 454)
        Me.lbTables.TabIndex = 2
        '
        'DataSetExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 454)
        Me.Controls.Add(Me.lbTables)
        Me.Name = "DataSetExplorer"
        Me.Text = "DataSetExplorer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbTables As System.Windows.Forms.ListBox
End Class
