Partial Class AnnotationEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents rdoLarge As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMedium As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSmall As System.Windows.Forms.RadioButton
    Friend WithEvents txtAnnotate As System.Windows.Forms.TextBox
    Friend WithEvents rdoElipse As System.Windows.Forms.RadioButton
    Friend WithEvents hotSave As BriroZo.Controls.HotButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents rdoRect As System.Windows.Forms.RadioButton
    Friend WithEvents grpAnnotate As System.Windows.Forms.GroupBox
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents btnAnnotate As System.Windows.Forms.Button
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents grpShape As System.Windows.Forms.GroupBox
    Friend WithEvents tbPictureName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnRotLeft As System.Windows.Forms.Button
    Friend WithEvents btnRotRight As System.Windows.Forms.Button
    Friend WithEvents optTextWithShape As System.Windows.Forms.RadioButton
    Friend WithEvents optTextOnly As System.Windows.Forms.RadioButton
    Friend WithEvents picviewMain As BriroZo.Controls.ImageViewer
    Friend WithEvents grpImage As System.Windows.Forms.GroupBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpImage = New System.Windows.Forms.GroupBox
        Me.picviewMain = New BriroZo.Controls.ImageViewer
        Me.btnRotRight = New System.Windows.Forms.Button
        Me.btnRotLeft = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.tbPictureName = New System.Windows.Forms.TextBox
        Me.txtAnnotate = New System.Windows.Forms.TextBox
        Me.rdoElipse = New System.Windows.Forms.RadioButton
        Me.rdoRect = New System.Windows.Forms.RadioButton
        Me.rdoSmall = New System.Windows.Forms.RadioButton
        Me.rdoMedium = New System.Windows.Forms.RadioButton
        Me.rdoLarge = New System.Windows.Forms.RadioButton
        Me.grpAnnotate = New System.Windows.Forms.GroupBox
        Me.optTextWithShape = New System.Windows.Forms.RadioButton
        Me.optTextOnly = New System.Windows.Forms.RadioButton
        Me.btnColor = New System.Windows.Forms.Button
        Me.lblColor = New System.Windows.Forms.Label
        Me.btnAnnotate = New System.Windows.Forms.Button
        Me.grpText = New System.Windows.Forms.GroupBox
        Me.grpShape = New System.Windows.Forms.GroupBox
        Me.hotSave = New BriroZo.Controls.HotButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpImage.SuspendLayout()
        Me.grpAnnotate.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.grpShape.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpImage
        '
        Me.grpImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpImage.Controls.Add(Me.picviewMain)
        Me.grpImage.Controls.Add(Me.btnRotRight)
        Me.grpImage.Controls.Add(Me.btnRotLeft)
        Me.grpImage.Controls.Add(Me.lblName)
        Me.grpImage.Controls.Add(Me.tbPictureName)
        Me.grpImage.Location = New System.Drawing.Point(7, 7)
        Me.grpImage.Name = "grpImage"
        Me.grpImage.Size = New System.Drawing.Size(827, 653)
        Me.grpImage.TabIndex = 1
        Me.grpImage.TabStop = False
        '
        'picviewMain
        '
        Me.picviewMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picviewMain.AutoScroll = True
        Me.picviewMain.AutoScrollMargin = New System.Drawing.Size(16, 16)
        Me.picviewMain.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.picviewMain.ImageScaleMethod = BriroZo.Controls.ImageViewer.ImageScaleMethodEnum.FitShrinkOnly
        Me.picviewMain.Location = New System.Drawing.Point(8, 13)
        Me.picviewMain.Name = "picviewMain"
        Me.picviewMain.Size = New System.Drawing.Size(811, 561)
        Me.picviewMain.TabIndex = 5
        '
        'btnRotRight
        '
        Me.btnRotRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRotRight.Location = New System.Drawing.Point(96, 619)
        Me.btnRotRight.Name = "btnRotRight"
        Me.btnRotRight.Size = New System.Drawing.Size(80, 24)
        Me.btnRotRight.TabIndex = 4
        Me.btnRotRight.Text = "Rotate Right"
        '
        'btnRotLeft
        '
        Me.btnRotLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRotLeft.Location = New System.Drawing.Point(9, 619)
        Me.btnRotLeft.Name = "btnRotLeft"
        Me.btnRotLeft.Size = New System.Drawing.Size(80, 24)
        Me.btnRotLeft.TabIndex = 3
        Me.btnRotLeft.Text = "Rotate Left"
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblName.Location = New System.Drawing.Point(8, 585)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(86, 26)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Picture Caption:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPictureName
        '
        Me.tbPictureName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPictureName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPictureName.Location = New System.Drawing.Point(96, 585)
        Me.tbPictureName.Name = "tbPictureName"
        Me.tbPictureName.Size = New System.Drawing.Size(724, 26)
        Me.tbPictureName.TabIndex = 1
        Me.tbPictureName.Text = "Leak on roof"
        '
        'txtAnnotate
        '
        Me.txtAnnotate.Location = New System.Drawing.Point(14, 26)
        Me.txtAnnotate.Name = "txtAnnotate"
        Me.txtAnnotate.Size = New System.Drawing.Size(136, 20)
        Me.txtAnnotate.TabIndex = 1
        Me.txtAnnotate.Text = ""
        '
        'rdoElipse
        '
        Me.rdoElipse.Location = New System.Drawing.Point(18, 25)
        Me.rdoElipse.Name = "rdoElipse"
        Me.rdoElipse.Size = New System.Drawing.Size(55, 18)
        Me.rdoElipse.TabIndex = 4
        Me.rdoElipse.Text = "Elipse"
        '
        'rdoRect
        '
        Me.rdoRect.Location = New System.Drawing.Point(18, 49)
        Me.rdoRect.Name = "rdoRect"
        Me.rdoRect.Size = New System.Drawing.Size(80, 18)
        Me.rdoRect.TabIndex = 5
        Me.rdoRect.Text = "Rectangle"
        '
        'rdoSmall
        '
        Me.rdoSmall.Location = New System.Drawing.Point(18, 58)
        Me.rdoSmall.Name = "rdoSmall"
        Me.rdoSmall.Size = New System.Drawing.Size(51, 16)
        Me.rdoSmall.TabIndex = 4
        Me.rdoSmall.Text = "Small"
        '
        'rdoMedium
        '
        Me.rdoMedium.Location = New System.Drawing.Point(18, 80)
        Me.rdoMedium.Name = "rdoMedium"
        Me.rdoMedium.Size = New System.Drawing.Size(64, 16)
        Me.rdoMedium.TabIndex = 5
        Me.rdoMedium.Text = "Medium"
        '
        'rdoLarge
        '
        Me.rdoLarge.Location = New System.Drawing.Point(18, 102)
        Me.rdoLarge.Name = "rdoLarge"
        Me.rdoLarge.Size = New System.Drawing.Size(52, 16)
        Me.rdoLarge.TabIndex = 6
        Me.rdoLarge.Text = "Large"
        '
        'grpAnnotate
        '
        Me.grpAnnotate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnnotate.Controls.Add(Me.optTextWithShape)
        Me.grpAnnotate.Controls.Add(Me.optTextOnly)
        Me.grpAnnotate.Controls.Add(Me.btnColor)
        Me.grpAnnotate.Controls.Add(Me.lblColor)
        Me.grpAnnotate.Controls.Add(Me.btnAnnotate)
        Me.grpAnnotate.Location = New System.Drawing.Point(664, 7)
        Me.grpAnnotate.Name = "grpAnnotate"
        Me.grpAnnotate.Size = New System.Drawing.Size(168, 166)
        Me.grpAnnotate.TabIndex = 5
        Me.grpAnnotate.TabStop = False
        Me.grpAnnotate.Text = "Annotation Type"
        Me.grpAnnotate.Visible = False
        '
        'optTextWithShape
        '
        Me.optTextWithShape.Location = New System.Drawing.Point(18, 48)
        Me.optTextWithShape.Name = "optTextWithShape"
        Me.optTextWithShape.Size = New System.Drawing.Size(134, 16)
        Me.optTextWithShape.TabIndex = 13
        Me.optTextWithShape.Text = "Text with Shape"
        '
        'optTextOnly
        '
        Me.optTextOnly.Location = New System.Drawing.Point(18, 24)
        Me.optTextOnly.Name = "optTextOnly"
        Me.optTextOnly.Size = New System.Drawing.Size(134, 16)
        Me.optTextOnly.TabIndex = 12
        Me.optTextOnly.Text = "Text Only"
        '
        'btnColor
        '
        Me.btnColor.BackColor = System.Drawing.SystemColors.Window
        Me.btnColor.ForeColor = System.Drawing.Color.Coral
        Me.btnColor.Location = New System.Drawing.Point(15, 96)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(18, 18)
        Me.btnColor.TabIndex = 0
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(34, 98)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(122, 18)
        Me.lblColor.TabIndex = 11
        Me.lblColor.Text = "Color (Click to Change)"
        '
        'btnAnnotate
        '
        Me.btnAnnotate.Location = New System.Drawing.Point(31, 129)
        Me.btnAnnotate.Name = "btnAnnotate"
        Me.btnAnnotate.Size = New System.Drawing.Size(97, 23)
        Me.btnAnnotate.TabIndex = 10
        Me.btnAnnotate.Text = "Annotate"
        '
        'grpText
        '
        Me.grpText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpText.Controls.Add(Me.rdoMedium)
        Me.grpText.Controls.Add(Me.rdoLarge)
        Me.grpText.Controls.Add(Me.rdoSmall)
        Me.grpText.Controls.Add(Me.txtAnnotate)
        Me.grpText.Location = New System.Drawing.Point(664, 185)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(168, 131)
        Me.grpText.TabIndex = 6
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text"
        Me.grpText.Visible = False
        '
        'grpShape
        '
        Me.grpShape.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpShape.Controls.Add(Me.rdoElipse)
        Me.grpShape.Controls.Add(Me.rdoRect)
        Me.grpShape.Location = New System.Drawing.Point(664, 328)
        Me.grpShape.Name = "grpShape"
        Me.grpShape.Size = New System.Drawing.Size(169, 81)
        Me.grpShape.TabIndex = 7
        Me.grpShape.TabStop = False
        Me.grpShape.Text = "Shape"
        Me.grpShape.Visible = False
        '
        'hotSave
        '
        Me.hotSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hotSave.BackColor = System.Drawing.Color.Red
        Me.hotSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hotSave.ForeColor = System.Drawing.Color.White
        Me.hotSave.Location = New System.Drawing.Point(664, 670)
        Me.hotSave.Name = "hotSave"
        Me.hotSave.Size = New System.Drawing.Size(80, 24)
        Me.hotSave.TabIndex = 8
        Me.hotSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(752, 670)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'AnnotationEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(840, 702)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.hotSave)
        Me.Controls.Add(Me.grpShape)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.grpAnnotate)
        Me.Controls.Add(Me.grpImage)
        Me.Name = "AnnotationEditor"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Editor"
        Me.grpImage.ResumeLayout(False)
        Me.grpAnnotate.ResumeLayout(False)
        Me.grpText.ResumeLayout(False)
        Me.grpShape.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
