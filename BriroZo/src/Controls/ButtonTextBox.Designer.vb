Option Compare Text
Option Explicit On
Option Strict On

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ButtonTextBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tbMain = New System.Windows.Forms.TextBox
        Me.cbtnMain = New BriroZo.Controls.ComboButton
        Me.ttMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'tbMain
        '
        Me.tbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMain.Location = New System.Drawing.Point(0, 0)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.Size = New System.Drawing.Size(196, 20)
        Me.tbMain.TabIndex = 0
        '
        'cbtnMain
        '
        Me.cbtnMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbtnMain.Location = New System.Drawing.Point(195, 0)
        Me.cbtnMain.Name = "cbtnMain"
        Me.cbtnMain.Size = New System.Drawing.Size(18, 20)
        Me.cbtnMain.TabIndex = 1
        Me.cbtnMain.Text = "ComboButton1"
        '
        'ButtonTextBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbtnMain)
        Me.Controls.Add(Me.tbMain)
        Me.Name = "ButtonTextBox"
        Me.Size = New System.Drawing.Size(213, 22)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected Friend WithEvents tbMain As System.Windows.Forms.TextBox
    Protected Friend WithEvents cbtnMain As BriroZo.Controls.ComboButton
    Friend WithEvents ttMain As System.Windows.Forms.ToolTip

End Class
End Namespace
