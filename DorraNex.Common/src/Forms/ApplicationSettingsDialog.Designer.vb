Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApplicationSettingsDialog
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
    Me.btnClose = New System.Windows.Forms.Button
    Me.ApplicationSettingsEditor1 = New DorraNex.Common.Controls.ApplicationSettingsEditor
    Me.SuspendLayout()
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.Location = New System.Drawing.Point(205, 231)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(75, 23)
    Me.btnClose.TabIndex = 0
    Me.btnClose.Text = "Close"
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'ApplicationSettingsEditor1
    '
    Me.ApplicationSettingsEditor1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
    Me.ApplicationSettingsEditor1.Location = New System.Drawing.Point(12, 12)
    Me.ApplicationSettingsEditor1.Name = "ApplicationSettingsEditor1"
    Me.ApplicationSettingsEditor1.Size = New System.Drawing.Size(268, 213)
    Me.ApplicationSettingsEditor1.TabIndex = 1
    '
    'ApplicationSettingsDialog
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(292, 266)
    Me.ControlBox = False
    Me.Controls.Add(Me.ApplicationSettingsEditor1)
    Me.Controls.Add(Me.btnClose)
    Me.Name = "ApplicationSettingsDialog"
    Me.Text = "ApplicationSettingsDialog"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents ApplicationSettingsEditor1 As DorraNex.Common.Controls.ApplicationSettingsEditor
End Class
End Namespace
