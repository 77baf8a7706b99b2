<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestoreProgressDialog
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRestoring = New System.Windows.Forms.Label
        Me.RestoreProgressBar = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'lblRestoring
        '
        Me.lblRestoring.AutoEllipsis = True
        Me.lblRestoring.Location = New System.Drawing.Point(12, 12)
        Me.lblRestoring.Name = "lblRestoring"
        Me.lblRestoring.Size = New System.Drawing.Size(360, 20)
        Me.lblRestoring.TabIndex = 0
        '
        'RestoreProgressBar
        '
        Me.RestoreProgressBar.Location = New System.Drawing.Point(12, 40)
        Me.RestoreProgressBar.Name = "RestoreProgressBar"
        Me.RestoreProgressBar.Size = New System.Drawing.Size(360, 20)
        Me.RestoreProgressBar.TabIndex = 1
        '
        'RestoreProgressDialog
        '
        Me.ClientSize = New System.Drawing.Size(384, 74)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblRestoring)
        Me.Controls.Add(Me.RestoreProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "RestoreProgressDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Restore"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRestoring As System.Windows.Forms.Label
    Friend WithEvents RestoreProgressBar As System.Windows.Forms.ProgressBar
End Class
