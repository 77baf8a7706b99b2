Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoverPicturePreview
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CoverPicturePreview))
        Me.MainGroupBox = New System.Windows.Forms.GroupBox()
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.lblInspectionAddress = New System.Windows.Forms.Label()
        Me.lblInspectionName = New System.Windows.Forms.Label()
        Me.PictureShadowPanel = New BriroZo.Controls.ShadowPanel()
        Me.btnSelectPicture = New System.Windows.Forms.Button()
        Me.lblNoCoverPictureMessage = New System.Windows.Forms.Label()
        Me.picCoverPicture = New System.Windows.Forms.PictureBox()
        Me.lblNoInspection = New System.Windows.Forms.Label()
        Me.MainContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainGroupBox.SuspendLayout()
        Me.MainLayoutPanel.SuspendLayout()
        Me.PictureShadowPanel.SuspendLayout()
        CType(Me.picCoverPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGroupBox.Controls.Add(Me.MainLayoutPanel)
        Me.MainGroupBox.Controls.Add(Me.lblNoInspection)
        Me.MainGroupBox.Location = New System.Drawing.Point(0, -6)
        Me.MainGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MainGroupBox.Name = "MainGroupBox"
        Me.MainGroupBox.Padding = New System.Windows.Forms.Padding(6, 0, 6, 6)
        Me.MainGroupBox.Size = New System.Drawing.Size(239, 327)
        Me.MainGroupBox.TabIndex = 0
        Me.MainGroupBox.TabStop = False
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.ColumnCount = 3
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayoutPanel.Controls.Add(Me.lblInspectionAddress, 0, 2)
        Me.MainLayoutPanel.Controls.Add(Me.lblInspectionName, 0, 1)
        Me.MainLayoutPanel.Controls.Add(Me.PictureShadowPanel, 1, 0)
        Me.MainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayoutPanel.Location = New System.Drawing.Point(6, 13)
        Me.MainLayoutPanel.Name = "MainLayoutPanel"
        Me.MainLayoutPanel.RowCount = 3
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainLayoutPanel.Size = New System.Drawing.Size(227, 308)
        Me.MainLayoutPanel.TabIndex = 1
        Me.MainLayoutPanel.Visible = False
        '
        'lblInspectionAddress
        '
        Me.lblInspectionAddress.AutoSize = True
        Me.MainLayoutPanel.SetColumnSpan(Me.lblInspectionAddress, 3)
        Me.lblInspectionAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInspectionAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblInspectionAddress.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblInspectionAddress.Location = New System.Drawing.Point(3, 194)
        Me.lblInspectionAddress.Name = "lblInspectionAddress"
        Me.lblInspectionAddress.Size = New System.Drawing.Size(221, 114)
        Me.lblInspectionAddress.TabIndex = 3
        Me.lblInspectionAddress.Text = "Label2"
        Me.lblInspectionAddress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInspectionName
        '
        Me.lblInspectionName.AutoSize = True
        Me.MainLayoutPanel.SetColumnSpan(Me.lblInspectionName, 3)
        Me.lblInspectionName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInspectionName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblInspectionName.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblInspectionName.Location = New System.Drawing.Point(3, 176)
        Me.lblInspectionName.Name = "lblInspectionName"
        Me.lblInspectionName.Size = New System.Drawing.Size(221, 18)
        Me.lblInspectionName.TabIndex = 2
        Me.lblInspectionName.Text = "Label1"
        Me.lblInspectionName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureShadowPanel
        '
        Me.PictureShadowPanel.Controls.Add(Me.btnSelectPicture)
        Me.PictureShadowPanel.Controls.Add(Me.lblNoCoverPictureMessage)
        Me.PictureShadowPanel.Controls.Add(Me.picCoverPicture)
        Me.PictureShadowPanel.Location = New System.Drawing.Point(33, 8)
        Me.PictureShadowPanel.Margin = New System.Windows.Forms.Padding(8)
        Me.PictureShadowPanel.MaximumSize = New System.Drawing.Size(160, 160)
        Me.PictureShadowPanel.MinimumSize = New System.Drawing.Size(160, 160)
        Me.PictureShadowPanel.Name = "PictureShadowPanel"
        Me.PictureShadowPanel.Padding = New System.Windows.Forms.Padding(12)
        Me.PictureShadowPanel.Size = New System.Drawing.Size(160, 160)
        Me.PictureShadowPanel.TabIndex = 0
        Me.PictureShadowPanel.Text = "ShadowPanel1"
        '
        'btnSelectPicture
        '
        Me.btnSelectPicture.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectPicture.Location = New System.Drawing.Point(14, 123)
        Me.btnSelectPicture.Name = "btnSelectPicture"
        Me.btnSelectPicture.Size = New System.Drawing.Size(132, 23)
        Me.btnSelectPicture.TabIndex = 5
        Me.btnSelectPicture.Text = "Select Picture..."
        Me.btnSelectPicture.UseVisualStyleBackColor = True
        '
        'lblNoCoverPictureMessage
        '
        Me.lblNoCoverPictureMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblNoCoverPictureMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNoCoverPictureMessage.Enabled = False
        Me.lblNoCoverPictureMessage.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoCoverPictureMessage.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblNoCoverPictureMessage.Location = New System.Drawing.Point(14, 14)
        Me.lblNoCoverPictureMessage.Name = "lblNoCoverPictureMessage"
        Me.lblNoCoverPictureMessage.Size = New System.Drawing.Size(132, 132)
        Me.lblNoCoverPictureMessage.TabIndex = 4
        Me.lblNoCoverPictureMessage.Text = "No Cover Picture Set"
        Me.lblNoCoverPictureMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoCoverPictureMessage.Visible = False
        '
        'picCoverPicture
        '
        Me.picCoverPicture.BackColor = System.Drawing.Color.Transparent
        Me.picCoverPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picCoverPicture.ErrorImage = Nothing
        Me.picCoverPicture.Image = CType(resources.GetObject("picCoverPicture.Image"), System.Drawing.Image)
        Me.picCoverPicture.Location = New System.Drawing.Point(14, 14)
        Me.picCoverPicture.Name = "picCoverPicture"
        Me.picCoverPicture.Size = New System.Drawing.Size(132, 132)
        Me.picCoverPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCoverPicture.TabIndex = 3
        Me.picCoverPicture.TabStop = False
        '
        'lblNoInspection
        '
        Me.lblNoInspection.BackColor = System.Drawing.Color.Transparent
        Me.lblNoInspection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNoInspection.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblNoInspection.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblNoInspection.Location = New System.Drawing.Point(6, 13)
        Me.lblNoInspection.Name = "lblNoInspection"
        Me.lblNoInspection.Size = New System.Drawing.Size(227, 308)
        Me.lblNoInspection.TabIndex = 2
        Me.lblNoInspection.Text = "No Inspection Selected"
        Me.lblNoInspection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainContextMenu
        '
        Me.MainContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolSelect, Me.toolReplace, Me.toolRemove})
        Me.MainContextMenu.Name = "MainContextMenu"
        Me.MainContextMenu.Size = New System.Drawing.Size(172, 70)
        '
        'toolSelect
        '
        Me.toolSelect.Name = "toolSelect"
        Me.toolSelect.Size = New System.Drawing.Size(171, 22)
        Me.toolSelect.Text = "Select Picture..."
        '
        'toolReplace
        '
        Me.toolReplace.Name = "toolReplace"
        Me.toolReplace.Size = New System.Drawing.Size(171, 22)
        Me.toolReplace.Text = "Replace Picture..."
        '
        'toolRemove
        '
        Me.toolRemove.Name = "toolRemove"
        Me.toolRemove.Size = New System.Drawing.Size(171, 22)
        Me.toolRemove.Text = "Remove Picture"
        '
        'CoverPicturePreview
        '
        Me.Controls.Add(Me.MainGroupBox)
        Me.Name = "CoverPicturePreview"
        Me.Size = New System.Drawing.Size(239, 321)
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainLayoutPanel.ResumeLayout(False)
        Me.MainLayoutPanel.PerformLayout()
        Me.PictureShadowPanel.ResumeLayout(False)
        CType(Me.picCoverPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PictureShadowPanel As BriroZo.Controls.ShadowPanel
    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblInspectionName As System.Windows.Forms.Label
    Friend WithEvents lblInspectionAddress As System.Windows.Forms.Label
    Friend WithEvents picCoverPicture As System.Windows.Forms.PictureBox
    Friend WithEvents lblNoCoverPictureMessage As System.Windows.Forms.Label
    Friend WithEvents btnSelectPicture As System.Windows.Forms.Button
    Friend WithEvents lblNoInspection As System.Windows.Forms.Label
    Friend WithEvents MainContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents toolSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolReplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolRemove As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
