Option Compare Text
Option Explicit On

Partial Class MainForm
    Inherits DorraNex.Panels.PanelManagerForm

    Friend WithEvents mbarMain As System.Windows.Forms.MainMenu
    Friend WithEvents menuFile As System.Windows.Forms.MenuItem

    Friend WithEvents mcmdExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents pnlVersion As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlCopyright As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlRegisteredTo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents sbarMain As System.Windows.Forms.StatusBar
    Friend WithEvents MainInspectionList As DorraNex.Commercial.Desktop.InspectionList
    Friend WithEvents mcmdWebSupportForm As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdCloseItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdPreviewPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdManageWebUploads As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdCreateNew As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdEditCompanyInfo As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdCheckForUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdTechUpload As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdShowManual As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdActivateSoftware As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdChatRoom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mcmdEmailTechSupport As System.Windows.Forms.MenuItem
    Private components As System.ComponentModel.IContainer
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.mbarMain = New System.Windows.Forms.MainMenu
        Me.menuFile = New System.Windows.Forms.MenuItem
        Me.mcmdCreateNew = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mcmdPreviewPrint = New System.Windows.Forms.MenuItem
        Me.mcmdCloseItem = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mcmdExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuOptions = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mcmdEditCompanyInfo = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mcmdChatRoom = New System.Windows.Forms.MenuItem
        Me.mcmdManageWebUploads = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mcmdCheckForUpdate = New System.Windows.Forms.MenuItem
        Me.mcmdActivateSoftware = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mcmdShowManual = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mcmdEmailTechSupport = New System.Windows.Forms.MenuItem
        Me.mcmdTechUpload = New System.Windows.Forms.MenuItem
        Me.mcmdWebSupportForm = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mcmdAbout = New System.Windows.Forms.MenuItem
        Me.sbarMain = New System.Windows.Forms.StatusBar
        Me.pnlCopyright = New System.Windows.Forms.StatusBarPanel
        Me.pnlRegisteredTo = New System.Windows.Forms.StatusBarPanel
        Me.pnlVersion = New System.Windows.Forms.StatusBarPanel
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        CType(Me.pnlCopyright, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlRegisteredTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mbarMain
        '
        Me.mbarMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuFile, Me.MenuItem2, Me.MenuItem1, Me.MenuItem3})
        '
        'menuFile
        '
        Me.menuFile.Index = 0
        Me.menuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mcmdCreateNew, Me.MenuItem8, Me.mcmdPreviewPrint, Me.mcmdCloseItem, Me.MenuItem5, Me.mcmdExit})
        Me.menuFile.Text = "&File"
        '
        'mcmdCreateNew
        '
        Me.mcmdCreateNew.Index = 0
        Me.mcmdCreateNew.Text = "Create New Inspection..."
        Me.mcmdCreateNew.Visible = False
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "-"
        Me.MenuItem8.Visible = False
        '
        'mcmdPreviewPrint
        '
        Me.mcmdPreviewPrint.Enabled = False
        Me.mcmdPreviewPrint.Index = 2
        Me.mcmdPreviewPrint.Text = "Preview/Print..."
        '
        'mcmdCloseItem
        '
        Me.mcmdCloseItem.Enabled = False
        Me.mcmdCloseItem.Index = 3
        Me.mcmdCloseItem.Text = "Close..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'mcmdExit
        '
        Me.mcmdExit.Index = 5
        Me.mcmdExit.Text = "E&xit DorraNex Commercial"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOptions, Me.MenuItem10, Me.mcmdEditCompanyInfo})
        Me.MenuItem2.Text = "Tools"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 0
        Me.mnuOptions.Text = "Options..."
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'mcmdEditCompanyInfo
        '
        Me.mcmdEditCompanyInfo.Index = 2
        Me.mcmdEditCompanyInfo.Text = "Edit Company Info..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mcmdChatRoom, Me.mcmdManageWebUploads, Me.MenuItem4, Me.mcmdCheckForUpdate, Me.MenuItem7, Me.mcmdActivateSoftware})
        Me.MenuItem1.Text = "Online"
        '
        'mcmdChatRoom
        '
        Me.mcmdChatRoom.Index = 0
        Me.mcmdChatRoom.Text = "DorraNex Chat Room..."
        '
        'mcmdManageWebUploads
        '
        Me.mcmdManageWebUploads.Index = 1
        Me.mcmdManageWebUploads.Text = "Manage Client Web Uploads..."
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'mcmdCheckForUpdate
        '
        Me.mcmdCheckForUpdate.Index = 3
        Me.mcmdCheckForUpdate.Text = "Check for Product Updates..."
        '
        'mcmdActivateSoftware
        '
        Me.mcmdActivateSoftware.Index = 5
        Me.mcmdActivateSoftware.Text = "Activate Software..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mcmdShowManual, Me.MenuItem9, Me.mcmdEmailTechSupport, Me.mcmdTechUpload, Me.mcmdWebSupportForm, Me.MenuItem6, Me.MenuItem11, Me.mcmdAbout})
        Me.MenuItem3.Text = "&Help"
        '
        'mcmdShowManual
        '
        Me.mcmdShowManual.Index = 0
        Me.mcmdShowManual.Text = "DorraNex Commercial Owner's Guide..."
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "-"
        '
        'mcmdEmailTechSupport
        '
        Me.mcmdEmailTechSupport.Index = 2
        Me.mcmdEmailTechSupport.Text = "E-mail Technical Support..."
        '
        'mcmdTechUpload
        '
        Me.mcmdTechUpload.Index = 3
        Me.mcmdTechUpload.Text = "Upload file to Technical Support..."
        '
        'mcmdWebSupportForm
        '
        Me.mcmdWebSupportForm.Index = 4
        Me.mcmdWebSupportForm.Text = "Fill out Web Support Form..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "-"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 6
        Me.MenuItem11.Text = "-"
        '
        'mcmdAbout
        '
        Me.mcmdAbout.Index = 7
        Me.mcmdAbout.Text = "About DorraNex Commercial..."
        '
        'sbarMain
        '
        Me.sbarMain.Location = New System.Drawing.Point(0, 602)
        Me.sbarMain.Name = "sbarMain"
        Me.sbarMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlCopyright, Me.pnlRegisteredTo, Me.pnlVersion})
        Me.sbarMain.ShowPanels = True
        Me.sbarMain.Size = New System.Drawing.Size(906, 20)
        Me.sbarMain.TabIndex = 1
        '
        'pnlCopyright
        '
        Me.pnlCopyright.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlCopyright.Text = "Copyright 2005 Contoso Ltd.  All Rights Reserved."
        Me.pnlCopyright.Width = 339
        '
        'pnlRegisteredTo
        '
        Me.pnlRegisteredTo.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pnlRegisteredTo.Width = 494
        '
        'pnlVersion
        '
        Me.pnlVersion.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.pnlVersion.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlVersion.Text = "[version]"
        Me.pnlVersion.Width = 57
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "-"
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(906, 622)
        Me.Controls.Add(Me.sbarMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mbarMain
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Application Name]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pnlCopyright, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlRegisteredTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
