Namespace Controls
Partial Class CloseButtonBanner
  Inherits Banner

  Friend WithEvents CloseButton As BriroZo.Controls.HoverButton
  Friend WithEvents PrintButton As BriroZo.Controls.HoverButton
  Friend WithEvents lblText As System.Windows.Forms.Label
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'UserControl overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.lblText = New System.Windows.Forms.Label
    Me.CloseButton = New BriroZo.Controls.HoverButton
    Me.PrintButton = New BriroZo.Controls.HoverButton
    Me.SuspendLayout()
    '
    'lblText
    '
    Me.lblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.lblText.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.lblText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblText.ForeColor = System.Drawing.Color.White
    Me.lblText.Location = New System.Drawing.Point(228, 0)
    Me.lblText.Name = "lblText"
    Me.lblText.Size = New System.Drawing.Size(983, 56)
    Me.lblText.TabIndex = 1
    Me.lblText.Text = "[Text]"
    Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'CloseButton
    '
    Me.CloseButton.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.CloseButton.BackColor = System.Drawing.Color.Transparent
    Me.CloseButton.HoverImage = My.Resources.Resources.closebutton_hover
    Me.CloseButton.Location = New System.Drawing.Point(1261, 10)
    Me.CloseButton.Name = "CloseButton"
    Me.CloseButton.NormalImage = My.Resources.Resources.closebutton_normal
    Me.CloseButton.PressedImage = My.Resources.Resources.closebutton_pressed
    Me.CloseButton.Size = New System.Drawing.Size(38, 38)
    Me.CloseButton.TabIndex = 2
    '
    'PrintButton
    '
    Me.PrintButton.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.PrintButton.BackColor = System.Drawing.Color.Transparent
    Me.PrintButton.HoverImage = My.Resources.Resources.printbutton_hover
    Me.PrintButton.Location = New System.Drawing.Point(1217, 10)
    Me.PrintButton.Name = "PrintButton"
    Me.PrintButton.NormalImage = My.Resources.Resources.printbutton_normal
    Me.PrintButton.PressedImage = My.Resources.Resources.printbutton_pressed
    Me.PrintButton.Size = New System.Drawing.Size(38, 38)
    Me.PrintButton.TabIndex = 3
    '
    'CloseButtonBanner
    '
    Me.BackColor = Me.BackColor
    Me.Controls.Add(Me.PrintButton)
    Me.Controls.Add(Me.CloseButton)
    Me.Controls.Add(Me.lblText)
    Me.Name = "CloseButtonBanner"
    Me.Size = New System.Drawing.Size(1310, 56)
    Me.Controls.SetChildIndex(Me.lblText, 0)
    Me.Controls.SetChildIndex(Me.CloseButton, 0)
    Me.Controls.SetChildIndex(Me.PrintButton, 0)
    Me.ResumeLayout(False)

  End Sub

End Class
End Namespace
