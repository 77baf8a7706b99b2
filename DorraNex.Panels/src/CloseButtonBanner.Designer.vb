Option Compare Text

Partial Class CloseButtonBanner
#Region " Component Designer generated code "

  'UserControl overrides dispose to clean up the component list.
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

	Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblText As System.Windows.Forms.Label

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer. 
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CloseButtonBanner))
		Me.picMain = New System.Windows.Forms.PictureBox
		Me.lblText = New System.Windows.Forms.Label
		Me.CloseButton = New DorraNex.Panels.Controls.CloseButton
		Me.SuspendLayout()
		'
		'picMain
		'
		Me.picMain.Image = CType(resources.GetObject("picMain.Image"), System.Drawing.Image)
		Me.picMain.Location = New System.Drawing.Point(0, 0)
		Me.picMain.Name = "picMain"
		Me.picMain.Size = New System.Drawing.Size(544, 62)
		Me.picMain.TabIndex = 0
		Me.picMain.TabStop = False
		Me.picMain.Visible = False
		'
		'lblText
		'
		Me.lblText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblText.BackColor = System.Drawing.Color.Transparent
		Me.lblText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblText.ForeColor = System.Drawing.Color.White
		Me.lblText.Location = New System.Drawing.Point(441, 0)
		Me.lblText.Name = "lblText"
		Me.lblText.Size = New System.Drawing.Size(239, 62)
		Me.lblText.TabIndex = 1
		Me.lblText.Text = "[Text]"
		Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'CloseButton
		'
		Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CloseButton.BackColor = System.Drawing.Color.Transparent
		Me.CloseButton.Location = New System.Drawing.Point(687, 12)
		Me.CloseButton.Name = "CloseButton"
		Me.CloseButton.Size = New System.Drawing.Size(38, 38)
		Me.CloseButton.TabIndex = 4
		'
		'CloseButtonBanner
		'
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
		Me.Controls.Add(Me.lblText)
		Me.Controls.Add(Me.CloseButton)
		Me.Controls.Add(Me.picMain)
		Me.Name = "CloseButtonBanner"
		Me.Size = New System.Drawing.Size(735, 62)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CloseButton As DorraNex.Panels.Controls.CloseButton

#End Region
End Class
