Namespace MDIPanels
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrowserPanel
    Inherits Global.DorraNex.Common.MDIPanels.MDIPanel

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BrowserPanel))
        Me.MainBanner = New DorraNex.Common.Controls.CloseButtonBanner
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.BrowserToolStrip = New System.Windows.Forms.ToolStrip
        Me.toolBack = New System.Windows.Forms.ToolStripButton
        Me.toolForward = New System.Windows.Forms.ToolStripButton
        Me.toolSepA = New System.Windows.Forms.ToolStripSeparator
        Me.toolStop = New System.Windows.Forms.ToolStripButton
        Me.toolReload = New System.Windows.Forms.ToolStripButton
        Me.toolHome = New System.Windows.Forms.ToolStripButton
        Me.toolSepB = New System.Windows.Forms.ToolStripSeparator
        Me.toolPrint = New System.Windows.Forms.ToolStripButton
        Me.toolSepC = New System.Windows.Forms.ToolStripSeparator
        Me.lblAddress = New System.Windows.Forms.ToolStripLabel
        Me.tbAddress = New System.Windows.Forms.ToolStripTextBox
        Me.toolGo = New System.Windows.Forms.ToolStripButton
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblDivider = New System.Windows.Forms.Label
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.MainMenuBar = New System.Windows.Forms.MenuStrip
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mcmdClosePanel = New System.Windows.Forms.ToolStripMenuItem
        Me.mcmdExitApp = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mcmdAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.BrowserToolStrip.SuspendLayout()
        Me.MainLayoutPanel.SuspendLayout()
        Me.MainMenuBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainBanner
        '
        Me.MainBanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.MainBanner.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainBanner.Location = New System.Drawing.Point(0, 24)
        Me.MainBanner.Margin = New System.Windows.Forms.Padding(0)
        Me.MainBanner.Name = "MainBanner"
        Me.MainBanner.PrintButtonVisible = True
        Me.MainBanner.Size = New System.Drawing.Size(783, 62)
        Me.MainBanner.TabIndex = 0
        Me.MainBanner.Text = "Web Browser"
        '
        'WebBrowser
        '
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.Location = New System.Drawing.Point(0, 25)
        Me.WebBrowser.Margin = New System.Windows.Forms.Padding(0)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(783, 475)
        Me.WebBrowser.TabIndex = 1
        Me.WebBrowser.Url = New System.Uri("", System.UriKind.Relative)
        '
        'BrowserToolStrip
        '
        Me.BrowserToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BrowserToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BrowserToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolBack, Me.toolForward, Me.toolSepA, Me.toolStop, Me.toolReload, Me.toolHome, Me.toolSepB, Me.toolPrint, Me.toolSepC, Me.lblAddress, Me.tbAddress, Me.toolGo})
        Me.BrowserToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.BrowserToolStrip.Name = "BrowserToolStrip"
        Me.BrowserToolStrip.Size = New System.Drawing.Size(783, 25)
        Me.BrowserToolStrip.TabIndex = 0
        Me.BrowserToolStrip.Text = "ToolStrip1"
        '
        'toolBack
        '
        Me.toolBack.Enabled = False
        Me.toolBack.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_EditUndo
        Me.toolBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolBack.Name = "toolBack"
        Me.toolBack.Size = New System.Drawing.Size(49, 22)
        Me.toolBack.Text = "Back"
        '
        'toolForward
        '
        Me.toolForward.Enabled = False
        Me.toolForward.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_EditRedo
        Me.toolForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolForward.Name = "toolForward"
        Me.toolForward.Size = New System.Drawing.Size(50, 22)
        Me.toolForward.Text = "Next"
        '
        'toolSepA
        '
        Me.toolSepA.Name = "toolSepA"
        Me.toolSepA.Size = New System.Drawing.Size(6, 25)
        '
        'toolStop
        '
        Me.toolStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolStop.Enabled = False
        Me.toolStop.Image = Global.DorraNex.Common.My.Resources.Resources.web_stop
        Me.toolStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolStop.Name = "toolStop"
        Me.toolStop.Size = New System.Drawing.Size(23, 22)
        Me.toolStop.Text = "Stop"
        '
        'toolReload
        '
        Me.toolReload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolReload.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_Reset
        Me.toolReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolReload.Name = "toolReload"
        Me.toolReload.Size = New System.Drawing.Size(23, 22)
        Me.toolReload.Text = "Reload"
        Me.toolReload.ToolTipText = "Reload web page"
        '
        'toolHome
        '
        Me.toolHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolHome.Image = Global.DorraNex.Common.My.Resources.Resources.web_home
        Me.toolHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolHome.Name = "toolHome"
        Me.toolHome.Size = New System.Drawing.Size(23, 22)
        Me.toolHome.Text = "ToolStripButton2"
        Me.toolHome.ToolTipText = "Home"
        '
        'toolSepB
        '
        Me.toolSepB.Name = "toolSepB"
        Me.toolSepB.Size = New System.Drawing.Size(6, 25)
        '
        'toolPrint
        '
        Me.toolPrint.Image = CType(resources.GetObject("toolPrint.Image"), System.Drawing.Image)
        Me.toolPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPrint.Name = "toolPrint"
        Me.toolPrint.Size = New System.Drawing.Size(49, 22)
        Me.toolPrint.Text = "&Print"
        '
        'toolSepC
        '
        Me.toolSepC.Name = "toolSepC"
        Me.toolSepC.Size = New System.Drawing.Size(6, 25)
        '
        'lblAddress
        '
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 22)
        Me.lblAddress.Text = "Address"
        '
        'tbAddress
        '
        Me.tbAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.tbAddress.AutoSize = False
        Me.tbAddress.Name = "tbAddress"
        Me.tbAddress.Size = New System.Drawing.Size(440, 25)
        '
        'toolGo
        '
        Me.toolGo.Image = Global.DorraNex.Common.My.Resources.Resources.Toolbar_MoveCopy
        Me.toolGo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolGo.Name = "toolGo"
        Me.toolGo.Size = New System.Drawing.Size(40, 22)
        Me.toolGo.Text = "Go"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Location = New System.Drawing.Point(0, 501)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.lblStatus.Size = New System.Drawing.Size(783, 16)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Ready"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.Visible = False
        '
        'lblDivider
        '
        Me.lblDivider.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblDivider.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDivider.Location = New System.Drawing.Point(0, 500)
        Me.lblDivider.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDivider.Name = "lblDivider"
        Me.lblDivider.Size = New System.Drawing.Size(783, 1)
        Me.lblDivider.TabIndex = 3
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.ColumnCount = 1
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayoutPanel.Controls.Add(Me.lblStatus, 0, 3)
        Me.MainLayoutPanel.Controls.Add(Me.BrowserToolStrip, 0, 0)
        Me.MainLayoutPanel.Controls.Add(Me.WebBrowser, 0, 1)
        Me.MainLayoutPanel.Controls.Add(Me.lblDivider, 0, 2)
        Me.MainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayoutPanel.Location = New System.Drawing.Point(0, 86)
        Me.MainLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MainLayoutPanel.Name = "MainLayoutPanel"
        Me.MainLayoutPanel.RowCount = 4
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.MainLayoutPanel.Size = New System.Drawing.Size(783, 517)
        Me.MainLayoutPanel.TabIndex = 4
        '
        'MainMenuBar
        '
        Me.MainMenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile, Me.menuHelp})
        Me.MainMenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuBar.Name = "MainMenuBar"
        Me.MainMenuBar.Size = New System.Drawing.Size(783, 24)
        Me.MainMenuBar.TabIndex = 4
        Me.MainMenuBar.Text = "MenuStrip1"
        '
        'menuFile
        '
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mcmdClosePanel, Me.mcmdExitApp})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Size = New System.Drawing.Size(35, 20)
        Me.menuFile.Text = "&File"
        '
        'mcmdClosePanel
        '
        Me.mcmdClosePanel.Name = "mcmdClosePanel"
        Me.mcmdClosePanel.Size = New System.Drawing.Size(215, 22)
        Me.mcmdClosePanel.Text = "Close Browser"
        '
        'mcmdExitApp
        '
        Me.mcmdExitApp.Name = "mcmdExitApp"
        Me.mcmdExitApp.Size = New System.Drawing.Size(215, 22)
        Me.mcmdExitApp.Text = "Exit DorraNex Residential"
        '
        'menuHelp
        '
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mcmdAbout})
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(40, 20)
        Me.menuHelp.Text = "Help"
        '
        'mcmdAbout
        '
        Me.mcmdAbout.Name = "mcmdAbout"
        Me.mcmdAbout.Size = New System.Drawing.Size(126, 22)
        Me.mcmdAbout.Text = "About..."
        '
        'BrowserPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayoutPanel)
        Me.Controls.Add(Me.MainBanner)
        Me.Controls.Add(Me.MainMenuBar)
        Me.Name = "BrowserPanel"
        Me.Size = New System.Drawing.Size(783, 603)
        Me.Text = "Web Browser"
        Me.BrowserToolStrip.ResumeLayout(False)
        Me.BrowserToolStrip.PerformLayout()
        Me.MainLayoutPanel.ResumeLayout(False)
        Me.MainLayoutPanel.PerformLayout()
        Me.MainMenuBar.ResumeLayout(False)
        Me.MainMenuBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainBanner As DorraNex.Common.Controls.CloseButtonBanner
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents BrowserToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolGo As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSepC As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblAddress As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tbAddress As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents toolForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDivider As System.Windows.Forms.Label
    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MainMenuBar As System.Windows.Forms.MenuStrip
    Friend WithEvents menuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSepB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolSepA As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolReload As System.Windows.Forms.ToolStripButton
    Friend WithEvents mcmdClosePanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mcmdExitApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mcmdAbout As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
