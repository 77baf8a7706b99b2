Partial Class PictureSelector
    Inherits System.Windows.Forms.UserControl

    ' members
#Region "Private Component Designer Members"
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ActionButton As System.Windows.Forms.Button
    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblNoImage As System.Windows.Forms.Label
#End Region

#Region " Protected Methods "
    ' creates a component container
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

#Region " Component Designer Generated Code "
    ' prepares the Component Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNoImage = New System.Windows.Forms.Label
        Me.ActionButton = New System.Windows.Forms.Button
        Me.picMain = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'lblNoImage
        '
        Me.lblNoImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblNoImage.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblNoImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNoImage.Font = New System.Drawing.Font("Arial", 14.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoImage.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblNoImage.Location = New System.Drawing.Point(0, 0)
        Me.lblNoImage.Name = "lblNoImage"
        Me.lblNoImage.Size = New System.Drawing.Size(231, 320)
        Me.lblNoImage.TabIndex = 0
        Me.lblNoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ActionButton
        '
        Me.ActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActionButton.Location = New System.Drawing.Point(239, 0)
        Me.ActionButton.Name = "ActionButton"
        Me.ActionButton.Size = New System.Drawing.Size(81, 24)
        Me.ActionButton.TabIndex = 1
        '
        'picMain
        '
        Me.picMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picMain.BackColor = System.Drawing.Color.White
        Me.picMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picMain.Location = New System.Drawing.Point(65, 135)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(100, 40)
        Me.picMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMain.TabIndex = 2
        Me.picMain.TabStop = False
        Me.picMain.Visible = False
        '
        'PictureSelector
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.picMain)
        Me.Controls.Add(Me.ActionButton)
        Me.Controls.Add(Me.lblNoImage)
        Me.Name = "PictureSelector"
        Me.Size = New System.Drawing.Size(320, 320)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
