Partial Class BrowserPanel

    'Component overrides dispose to clean up the 
    'component list.
    Protected Overloads Overrides Sub Dispose(ByVal IsDisposing As Boolean)
        PanelWeakRefs.RemoveReference(URL)

        If IsDisposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If

        End If
        MyBase.Dispose(IsDisposing)
    End Sub

    Friend WithEvents browserMain As AxSHDocVw.AxWebBrowser
    Friend WithEvents LogoGraphic As System.Windows.Forms.PictureBox
    Friend WithEvents ipnlMain As BriroZo.Controls.AlsazoPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BrowserPanel))
        Me.browserMain = New AxSHDocVw.AxWebBrowser
        Me.LogoGraphic = New System.Windows.Forms.PictureBox
        Me.ipnlMain = New BriroZo.Controls.AlsazoPanel
        CType(Me.browserMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ipnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'browserMain
        '
        Me.browserMain.ContainingControl = Me
        Me.browserMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browserMain.Enabled = True
        Me.browserMain.Location = New System.Drawing.Point(16, 16)
        Me.browserMain.OcxState = CType(resources.GetObject("browserMain.OcxState"), System.Windows.Forms.AxHost.State)
        Me.browserMain.Size = New System.Drawing.Size(532, 471)
        Me.browserMain.TabIndex = 1
        '
        'LogoGraphic
        '
        Me.LogoGraphic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LogoGraphic.BackColor = System.Drawing.Color.Black
        Me.LogoGraphic.Image = CType(resources.GetObject("LogoGraphic.Image"), System.Drawing.Image)
        Me.LogoGraphic.Location = New System.Drawing.Point(0, 62)
        Me.LogoGraphic.Name = "LogoGraphic"
        Me.LogoGraphic.Size = New System.Drawing.Size(359, 503)
        Me.LogoGraphic.TabIndex = 6
        Me.LogoGraphic.TabStop = False
        '
        'ipnlMain
        '
        Me.ipnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ipnlMain.Controls.Add(Me.browserMain)
        Me.ipnlMain.DockPadding.All = 16
        Me.ipnlMain.InnerBorderInsetSize = 8
        Me.ipnlMain.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Sunken
        Me.ipnlMain.Location = New System.Drawing.Point(359, 62)
        Me.ipnlMain.Name = "ipnlMain"
        Me.ipnlMain.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Raised
        Me.ipnlMain.Size = New System.Drawing.Size(564, 503)
        Me.ipnlMain.TabIndex = 7
        '
        'BrowserPanel
        '
        Me.Controls.Add(Me.ipnlMain)
        Me.Controls.Add(Me.LogoGraphic)
        Me.Name = "BrowserPanel"
        Me.Size = New System.Drawing.Size(923, 565)
        Me.Text = "DorraNex Online Services"
        Me.Controls.SetChildIndex(Me.LogoGraphic, 0)
        Me.Controls.SetChildIndex(Me.ipnlMain, 0)
        CType(Me.browserMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ipnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
