Namespace Forms
Partial Class DemoSplashDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents llReadManual As System.Windows.Forms.LinkLabel
    Friend WithEvents llAdobeReader As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDemo As System.Windows.Forms.Button
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents EvbenorBanner1 As DorraNex.Common.Controls.EVBENORBanner
    Friend WithEvents Panel1 As BriroZo.Controls.ImagePanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DemoSplashDialog))
        Me.llReadManual = New System.Windows.Forms.LinkLabel
        Me.llAdobeReader = New System.Windows.Forms.LinkLabel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDemo = New System.Windows.Forms.Button
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.btnActivate = New System.Windows.Forms.Button
        Me.EvbenorBanner1 = New DorraNex.Common.Controls.EVBENORBanner
        Me.Panel1 = New BriroZo.Controls.ImagePanel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'llReadManual
        '
        Me.llReadManual.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(0, Byte), CType(0, Byte))
        Me.llReadManual.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llReadManual.ForeColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
        Me.llReadManual.LinkArea = New System.Windows.Forms.LinkArea(0, 36)
        Me.llReadManual.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.llReadManual.LinkColor = System.Drawing.Color.Blue
        Me.llReadManual.Location = New System.Drawing.Point(400, 225)
        Me.llReadManual.Name = "llReadManual"
        Me.llReadManual.Size = New System.Drawing.Size(282, 20)
        Me.llReadManual.TabIndex = 0
        Me.llReadManual.TabStop = True
        Me.llReadManual.Text = "Click Here to read the online manual*"
        Me.llReadManual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llAdobeReader
        '
        Me.llAdobeReader.BackColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(0, Byte), CType(0, Byte))
        Me.llAdobeReader.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.llAdobeReader.LinkArea = New System.Windows.Forms.LinkArea(27, 22)
        Me.llAdobeReader.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.llAdobeReader.LinkColor = System.Drawing.Color.Blue
        Me.llAdobeReader.Location = New System.Drawing.Point(400, 245)
        Me.llAdobeReader.Name = "llAdobeReader"
        Me.llAdobeReader.Size = New System.Drawing.Size(282, 16)
        Me.llAdobeReader.TabIndex = 1
        Me.llAdobeReader.TabStop = True
        Me.llAdobeReader.Text = "(*Requires Acrobat Reader. Click here to download)"
        Me.llAdobeReader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(622, 444)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(74, 24)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'btnDemo
        '
        Me.btnDemo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDemo.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDemo.Location = New System.Drawing.Point(415, 444)
        Me.btnDemo.Name = "btnDemo"
        Me.btnDemo.Size = New System.Drawing.Size(200, 24)
        Me.btnDemo.TabIndex = 6
        Me.btnDemo.Text = "Continue in Demonstration Mode..."
        '
        'lblCopyright
        '
        Me.lblCopyright.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCopyright.Location = New System.Drawing.Point(5, 456)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(270, 13)
        Me.lblCopyright.TabIndex = 7
        Me.lblCopyright.Text = "[lblCopyright]"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblVersion.Location = New System.Drawing.Point(5, 444)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(270, 10)
        Me.lblVersion.TabIndex = 8
        Me.lblVersion.Text = "[lblVersion]"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnActivate
        '
        Me.btnActivate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActivate.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnActivate.Location = New System.Drawing.Point(283, 444)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(125, 24)
        Me.btnActivate.TabIndex = 9
        Me.btnActivate.Text = "Activate DorraNex..."
        '
        'EvbenorBanner1
        '
        Me.EvbenorBanner1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.EvbenorBanner1.BackgroundImage = CType(resources.GetObject("EvbenorBanner1.BackgroundImage"), System.Drawing.Image)
        Me.EvbenorBanner1.Dock = System.Windows.Forms.DockStyle.Top
        Me.EvbenorBanner1.Location = New System.Drawing.Point(0, 0)
        Me.EvbenorBanner1.Name = "EvbenorBanner1"
        Me.EvbenorBanner1.Size = New System.Drawing.Size(702, 48)
        Me.EvbenorBanner1.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.llAdobeReader)
        Me.Panel1.Controls.Add(Me.llReadManual)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(703, 390)
        Me.Panel1.TabIndex = 11
        '
        'DemoSplashDialog
        '
        Me.AcceptButton = Me.btnActivate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(702, 474)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.btnDemo)
        Me.Controls.Add(Me.btnClose)
        ' Added after the buttons, so the buttons stay in front of the panel that fills the form.
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.EvbenorBanner1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DemoSplashDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " {0}"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
