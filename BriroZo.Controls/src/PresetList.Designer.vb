Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PresetList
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
        Me.clbMain = New System.Windows.Forms.CheckedListBox
        Me.tbMain = New System.Windows.Forms.TextBox
        Me.lblMain = New System.Windows.Forms.Label
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.SuspendLayout()
        '
        'clbMain
        '
        Me.clbMain.CheckOnClick = True
        Me.clbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbMain.FormattingEnabled = True
        Me.clbMain.IntegralHeight = False
        Me.clbMain.Location = New System.Drawing.Point(0, 0)
        Me.clbMain.Margin = New System.Windows.Forms.Padding(0)
        Me.clbMain.Name = "clbMain"
        Me.clbMain.Size = New System.Drawing.Size(217, 203)
        Me.clbMain.TabIndex = 0
        '
        'tbMain
        '
        Me.tbMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbMain.Location = New System.Drawing.Point(0, 221)
        Me.tbMain.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.tbMain.Multiline = True
        Me.tbMain.Name = "tbMain"
        Me.tbMain.Size = New System.Drawing.Size(217, 64)
        Me.tbMain.TabIndex = 1
        '
        'lblMain
        '
        Me.lblMain.AutoSize = True
        Me.lblMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMain.Location = New System.Drawing.Point(0, 203)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Padding = New System.Windows.Forms.Padding(0, 4, 0, 1)
        Me.lblMain.Size = New System.Drawing.Size(127, 18)
        Me.lblMain.TabIndex = 2
        Me.lblMain.Text = "Other [enter one per line]:"
        '
        'DirtyStateManager
        '
        Me.DirtyStateManager.CancelButton = Nothing
        Me.DirtyStateManager.Enabled = False
        Me.DirtyStateManager.OKButton = Nothing
        '
        'PresetList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.clbMain)
        Me.Controls.Add(Me.lblMain)
        Me.Controls.Add(Me.tbMain)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PresetList"
        Me.Size = New System.Drawing.Size(217, 285)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents clbMain As System.Windows.Forms.CheckedListBox
    Friend WithEvents tbMain As System.Windows.Forms.TextBox
    Friend WithEvents lblMain As System.Windows.Forms.Label
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager

End Class
