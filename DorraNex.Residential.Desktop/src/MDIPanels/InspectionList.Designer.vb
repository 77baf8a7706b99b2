Namespace MDIPanels
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionList
    Inherits DorraNex.Common.MDIPanels.MDIPanel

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InspectionList))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.InspectionListGroup = New System.Windows.Forms.GroupBox
        Me.InspectionListTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.InspectionListToolStrip = New System.Windows.Forms.ToolStrip
        Me.toolNew = New System.Windows.Forms.ToolStripButton
        Me.toolOpen = New System.Windows.Forms.ToolStripButton
        Me.toolRename = New System.Windows.Forms.ToolStripButton
        Me.toolStatus = New System.Windows.Forms.ToolStripButton
        Me.toolGeneralInfo = New System.Windows.Forms.ToolStripButton
        Me.toolDelete = New System.Windows.Forms.ToolStripButton
        Me.toolPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolCopy = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolBackup = New System.Windows.Forms.ToolStripButton
        Me.toolRestore = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.toolMap = New System.Windows.Forms.ToolStripButton
        Me.toolDirections = New System.Windows.Forms.ToolStripButton
        Me.ListShadowPanel = New BriroZo.Controls.ShadowPanel
        Me.InspectionsDataGridView = New System.Windows.Forms.DataGridView
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colComment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStreet = New DorraNex.Common.Controls.Columns.UnWrapTextColumn
        Me.colCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colZipCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDateCreated = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mileage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastOpened = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpacer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CoverPicturePreview = New DorraNex.Common.Controls.CoverPicturePreview
        Me.chkShowCoverPicture = New System.Windows.Forms.CheckBox
        Me.NewsGroupBox = New System.Windows.Forms.GroupBox
        Me.BrowserShadowPanel = New BriroZo.Controls.ShadowPanel
        Me.NewsBrowser = New BriroZo.Controls.CachedBrowser
        Me.BottomToolStrip = New System.Windows.Forms.ToolStrip
        Me.toolShowNews = New System.Windows.Forms.ToolStripButton
        Me.toolCompanyInfo = New System.Windows.Forms.ToolStripButton
        Me.toolLibraryEditor = New System.Windows.Forms.ToolStripButton
        Me.sepNews = New System.Windows.Forms.ToolStripSeparator
        Me.toolWebBrowser = New System.Windows.Forms.ToolStripButton
        Me.toolInspectionHistory = New System.Windows.Forms.ToolStripButton
        Me.MainTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.Banner1 = New DorraNex.Common.Controls.Banner
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintInspection = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFieldCheckSheet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileDivider1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCompanyInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.OnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClientUploads = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpdateCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActivation = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTechSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGoToMeeting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOnlineDivider1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChatRoom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEvbenorWebsite = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContacts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExportContacts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItemExportContacts = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMasterLineItems = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMarketing = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportRealtors3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportRealtors4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolsDivider1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuBackup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBackupInspections = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBackupSystemFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRestoreInspections = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRestoreSystemFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuConfigureDynamicMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProgramOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewManual = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewFAQ = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEmailTechSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDebug = New System.Windows.Forms.ToolStripMenuItem
        Me.menuResolutions = New System.Windows.Forms.ToolStripMenuItem
        Me.res1024x768 = New System.Windows.Forms.ToolStripMenuItem
        Me.res768x1024 = New System.Windows.Forms.ToolStripMenuItem
        Me.X480ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.X600ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.X600ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.X1200ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewNewsTimer = New System.Windows.Forms.Timer(Me.components)
        Me.WelcomePicture = New System.Windows.Forms.PictureBox
        Me.InspectionListGroup.SuspendLayout()
        Me.InspectionListTableLayoutPanel.SuspendLayout()
        Me.InspectionListToolStrip.SuspendLayout()
        Me.ListShadowPanel.SuspendLayout()
        CType(Me.InspectionsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NewsGroupBox.SuspendLayout()
        Me.BrowserShadowPanel.SuspendLayout()
        Me.BottomToolStrip.SuspendLayout()
        Me.MainTableLayoutPanel.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.WelcomePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InspectionListGroup
        '
        Me.InspectionListGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InspectionListGroup.Controls.Add(Me.InspectionListTableLayoutPanel)
        Me.InspectionListGroup.Controls.Add(Me.chkShowCoverPicture)
        Me.InspectionListGroup.ForeColor = System.Drawing.Color.MediumBlue
        Me.InspectionListGroup.Location = New System.Drawing.Point(8, 4)
        Me.InspectionListGroup.Margin = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.InspectionListGroup.Name = "InspectionListGroup"
        Me.InspectionListGroup.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.InspectionListGroup.Size = New System.Drawing.Size(646, 357)
        Me.InspectionListGroup.TabIndex = 0
        Me.InspectionListGroup.TabStop = False
        Me.InspectionListGroup.Text = "Your Inspections:"
        '
        'InspectionListTableLayoutPanel
        '
        Me.InspectionListTableLayoutPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InspectionListTableLayoutPanel.ColumnCount = 2
        Me.InspectionListTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.InspectionListTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 190.0!))
        Me.InspectionListTableLayoutPanel.Controls.Add(Me.InspectionListToolStrip, 0, 1)
        Me.InspectionListTableLayoutPanel.Controls.Add(Me.ListShadowPanel, 0, 0)
        Me.InspectionListTableLayoutPanel.Controls.Add(Me.CoverPicturePreview, 1, 0)
        Me.InspectionListTableLayoutPanel.Location = New System.Drawing.Point(7, 13)
        Me.InspectionListTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.InspectionListTableLayoutPanel.Name = "InspectionListTableLayoutPanel"
        Me.InspectionListTableLayoutPanel.RowCount = 2
        Me.InspectionListTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.InspectionListTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.InspectionListTableLayoutPanel.Size = New System.Drawing.Size(633, 338)
        Me.InspectionListTableLayoutPanel.TabIndex = 11
        '
        'InspectionListToolStrip
        '
        Me.InspectionListToolStrip.AutoSize = False
        Me.InspectionListTableLayoutPanel.SetColumnSpan(Me.InspectionListToolStrip, 2)
        Me.InspectionListToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InspectionListToolStrip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InspectionListToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.InspectionListToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolOpen, Me.toolRename, Me.toolStatus, Me.toolGeneralInfo, Me.toolDelete, Me.toolPrint, Me.ToolStripSeparator1, Me.toolCopy, Me.ToolStripSeparator2, Me.toolBackup, Me.toolRestore, Me.ToolStripSeparator3, Me.toolMap, Me.toolDirections})
        Me.InspectionListToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.InspectionListToolStrip.Location = New System.Drawing.Point(2, 296)
        Me.InspectionListToolStrip.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.InspectionListToolStrip.Name = "InspectionListToolStrip"
        Me.InspectionListToolStrip.Padding = New System.Windows.Forms.Padding(2, 1, 0, 0)
        Me.InspectionListToolStrip.Size = New System.Drawing.Size(628, 39)
        Me.InspectionListToolStrip.TabIndex = 3
        Me.InspectionListToolStrip.Text = "ToolStrip1"
        '
        'toolNew
        '
        Me.toolNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolNew.Image = CType(resources.GetObject("toolNew.Image"), System.Drawing.Image)
        Me.toolNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNew.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Size = New System.Drawing.Size(36, 35)
        Me.toolNew.Text = "New"
        Me.toolNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolNew.ToolTipText = "Creates a new inspection"
        '
        'toolOpen
        '
        Me.toolOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolOpen.Image = CType(resources.GetObject("toolOpen.Image"), System.Drawing.Image)
        Me.toolOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolOpen.Name = "toolOpen"
        Me.toolOpen.Size = New System.Drawing.Size(41, 35)
        Me.toolOpen.Text = "Open"
        Me.toolOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolOpen.ToolTipText = "Opens the selected inspection"
        '
        'toolRename
        '
        Me.toolRename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolRename.Image = CType(resources.GetObject("toolRename.Image"), System.Drawing.Image)
        Me.toolRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolRename.Name = "toolRename"
        Me.toolRename.Size = New System.Drawing.Size(58, 35)
        Me.toolRename.Text = "Rename"
        Me.toolRename.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolRename.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolRename.ToolTipText = "Renames the selected inspection"
        '
        'toolStatus
        '
        Me.toolStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolStatus.Image = My.Resources.Resources.Properties
        Me.toolStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolStatus.Name = "toolStatus"
        Me.toolStatus.Size = New System.Drawing.Size(48, 35)
        Me.toolStatus.Text = "Status"
        Me.toolStatus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolStatus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolStatus.ToolTipText = "Edits the general information for the selected inspection"
        '
        'toolGeneralInfo
        '
        Me.toolGeneralInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolGeneralInfo.Image = My.Resources.Resources.Properties
        Me.toolGeneralInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolGeneralInfo.Name = "toolGeneralInfo"
        Me.toolGeneralInfo.Size = New System.Drawing.Size(79, 35)
        Me.toolGeneralInfo.Text = "General Info"
        Me.toolGeneralInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolGeneralInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolGeneralInfo.ToolTipText = "Edits the general information for the selected inspection"
        '
        'toolDelete
        '
        Me.toolDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolDelete.Image = CType(resources.GetObject("toolDelete.Image"), System.Drawing.Image)
        Me.toolDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolDelete.Name = "toolDelete"
        Me.toolDelete.Size = New System.Drawing.Size(47, 35)
        Me.toolDelete.Text = "Delete"
        Me.toolDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolDelete.ToolTipText = "Deletes the selected inspection"
        '
        'toolPrint
        '
        Me.toolPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolPrint.Image = My.Resources.Resources.Toolbar_Print
        Me.toolPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPrint.Name = "toolPrint"
        Me.toolPrint.Size = New System.Drawing.Size(38, 35)
        Me.toolPrint.Text = "Print"
        Me.toolPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolPrint.ToolTipText = "Prints the selected inspection"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(2, 0, 4, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'toolCopy
        '
        Me.toolCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolCopy.Image = CType(resources.GetObject("toolCopy.Image"), System.Drawing.Image)
        Me.toolCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCopy.Name = "toolCopy"
        Me.toolCopy.Size = New System.Drawing.Size(39, 35)
        Me.toolCopy.Text = "Copy"
        Me.toolCopy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolCopy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolCopy.ToolTipText = "Makes a copy of the selected inspection"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(2, 0, 4, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 35)
        '
        'toolBackup
        '
        Me.toolBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolBackup.Image = CType(resources.GetObject("toolBackup.Image"), System.Drawing.Image)
        Me.toolBackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolBackup.Name = "toolBackup"
        Me.toolBackup.Size = New System.Drawing.Size(54, 35)
        Me.toolBackup.Text = "Backup"
        Me.toolBackup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolBackup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolBackup.ToolTipText = "Creates a backup of the selected inspection"
        '
        'toolRestore
        '
        Me.toolRestore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolRestore.Image = CType(resources.GetObject("toolRestore.Image"), System.Drawing.Image)
        Me.toolRestore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolRestore.Name = "toolRestore"
        Me.toolRestore.Size = New System.Drawing.Size(56, 35)
        Me.toolRestore.Text = "Restore"
        Me.toolRestore.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolRestore.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolRestore.ToolTipText = "Restores an inspection from a backup file"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AutoSize = False
        Me.ToolStripSeparator3.Margin = New System.Windows.Forms.Padding(2, 0, 4, 0)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 35)
        '
        'toolMap
        '
        Me.toolMap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolMap.Image = CType(resources.GetObject("toolMap.Image"), System.Drawing.Image)
        Me.toolMap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMap.Name = "toolMap"
        Me.toolMap.Size = New System.Drawing.Size(45, 35)
        Me.toolMap.Text = "Map It"
        Me.toolMap.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolMap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolMap.ToolTipText = "Locates the inspection address on MapQuest"
        '
        'toolDirections
        '
        Me.toolDirections.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolDirections.Image = CType(resources.GetObject("toolDirections.Image"), System.Drawing.Image)
        Me.toolDirections.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolDirections.Name = "toolDirections"
        Me.toolDirections.Size = New System.Drawing.Size(69, 35)
        Me.toolDirections.Text = "Directions"
        Me.toolDirections.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolDirections.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolDirections.ToolTipText = "Gets driving directions to the location of the inspection"
        '
        'ListShadowPanel
        '
        Me.ListShadowPanel.Controls.Add(Me.InspectionsDataGridView)
        Me.ListShadowPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListShadowPanel.Location = New System.Drawing.Point(0, 4)
        Me.ListShadowPanel.Margin = New System.Windows.Forms.Padding(0, 4, 0, 3)
        Me.ListShadowPanel.Name = "ListShadowPanel"
        Me.ListShadowPanel.Padding = New System.Windows.Forms.Padding(1, 0, 2, 2)
        Me.ListShadowPanel.Size = New System.Drawing.Size(443, 286)
        Me.ListShadowPanel.TabIndex = 9
        '
        'InspectionsDataGridView
        '
        Me.InspectionsDataGridView.AllowUserToAddRows = False
        Me.InspectionsDataGridView.AllowUserToDeleteRows = False
        Me.InspectionsDataGridView.AllowUserToOrderColumns = True
        Me.InspectionsDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.AliceBlue
        Me.InspectionsDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.InspectionsDataGridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.InspectionsDataGridView.BackgroundColor = System.Drawing.SystemColors.Window
        Me.InspectionsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.InspectionsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.InspectionsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.InspectionsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colComment, Me.colStreet, Me.colCity, Me.colState, Me.colZipCode, Me.colDateCreated, Me.Mileage, Me.colLastOpened, Me.colSpacer})
        Me.InspectionsDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InspectionsDataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.InspectionsDataGridView.GridColor = System.Drawing.SystemColors.Control
        Me.InspectionsDataGridView.Location = New System.Drawing.Point(3, 2)
        Me.InspectionsDataGridView.Margin = New System.Windows.Forms.Padding(0)
        Me.InspectionsDataGridView.MultiSelect = False
        Me.InspectionsDataGridView.Name = "InspectionsDataGridView"
        Me.InspectionsDataGridView.ReadOnly = True
        Me.InspectionsDataGridView.RowHeadersVisible = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InspectionsDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.InspectionsDataGridView.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(1)
        Me.InspectionsDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.InspectionsDataGridView.Size = New System.Drawing.Size(436, 280)
        Me.InspectionsDataGridView.TabIndex = 0
        '
        'colName
        '
        Me.colName.DataPropertyName = "Name"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colName.DefaultCellStyle = DataGridViewCellStyle2
        Me.colName.HeaderText = "Name"
        Me.colName.MinimumWidth = 120
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Width = 160
        '
        'colComment
        '
        Me.colComment.DataPropertyName = "Status"
        Me.colComment.HeaderText = "Status"
        Me.colComment.Name = "colComment"
        Me.colComment.ReadOnly = True
        '
        'colStreet
        '
        Me.colStreet.Alignment = System.Windows.Forms.DataGridViewContentAlignment.NotSet
        Me.colStreet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colStreet.DataPropertyName = "AddressStreet"
        Me.colStreet.HeaderText = "Street"
        Me.colStreet.MinimumWidth = 80
        Me.colStreet.Name = "colStreet"
        Me.colStreet.ReadOnly = True
        Me.colStreet.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colStreet.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colStreet.WrapMode = System.Windows.Forms.DataGridViewTriState.NotSet
        '
        'colCity
        '
        Me.colCity.DataPropertyName = "AddressCity"
        Me.colCity.HeaderText = "City"
        Me.colCity.Name = "colCity"
        Me.colCity.ReadOnly = True
        '
        'colState
        '
        Me.colState.DataPropertyName = "AddressState"
        Me.colState.HeaderText = "State"
        Me.colState.Name = "colState"
        Me.colState.ReadOnly = True
        Me.colState.Width = 57
        '
        'colZipCode
        '
        Me.colZipCode.DataPropertyName = "AddressZip"
        Me.colZipCode.HeaderText = "Zip/Postal Code"
        Me.colZipCode.Name = "colZipCode"
        Me.colZipCode.ReadOnly = True
        Me.colZipCode.Width = 81
        '
        'colDateCreated
        '
        Me.colDateCreated.DataPropertyName = "DateCreated"
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colDateCreated.DefaultCellStyle = DataGridViewCellStyle3
        Me.colDateCreated.HeaderText = "Date Created"
        Me.colDateCreated.Name = "colDateCreated"
        Me.colDateCreated.ReadOnly = True
        Me.colDateCreated.Width = 95
        '
        'Mileage
        '
        Me.Mileage.DataPropertyName = "Mileage"
        Me.Mileage.HeaderText = "Travel Distance"
        Me.Mileage.Name = "Mileage"
        Me.Mileage.ReadOnly = True
        '
        'colLastOpened
        '
        Me.colLastOpened.DataPropertyName = "DateLastOpened"
        DataGridViewCellStyle4.Format = "d"
        Me.colLastOpened.DefaultCellStyle = DataGridViewCellStyle4
        Me.colLastOpened.HeaderText = "Last Accessed"
        Me.colLastOpened.Name = "colLastOpened"
        Me.colLastOpened.ReadOnly = True
        Me.colLastOpened.Width = 102
        '
        'colSpacer
        '
        Me.colSpacer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSpacer.HeaderText = ""
        Me.colSpacer.MinimumWidth = 4
        Me.colSpacer.Name = "colSpacer"
        Me.colSpacer.ReadOnly = True
        Me.colSpacer.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'CoverPicturePreview
        '
        Me.CoverPicturePreview.BackColor = System.Drawing.Color.Transparent
        Me.CoverPicturePreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CoverPicturePreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CoverPicturePreview.Location = New System.Drawing.Point(449, 6)
        Me.CoverPicturePreview.Margin = New System.Windows.Forms.Padding(6, 6, 3, 5)
        Me.CoverPicturePreview.Name = "CoverPicturePreview"
        Me.CoverPicturePreview.NothingSelected = False
        Me.CoverPicturePreview.Size = New System.Drawing.Size(181, 282)
        Me.CoverPicturePreview.TabIndex = 10
        '
        'chkShowCoverPicture
        '
        Me.chkShowCoverPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowCoverPicture.AutoSize = True
        Me.chkShowCoverPicture.Checked = True
        Me.chkShowCoverPicture.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowCoverPicture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowCoverPicture.Location = New System.Drawing.Point(479, -1)
        Me.chkShowCoverPicture.Name = "chkShowCoverPicture"
        Me.chkShowCoverPicture.Size = New System.Drawing.Size(120, 17)
        Me.chkShowCoverPicture.TabIndex = 8
        Me.chkShowCoverPicture.Text = "Show Cover Picture"
        Me.chkShowCoverPicture.UseVisualStyleBackColor = True
        '
        'NewsGroupBox
        '
        Me.NewsGroupBox.Controls.Add(Me.BrowserShadowPanel)
        Me.NewsGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NewsGroupBox.Location = New System.Drawing.Point(8, 369)
        Me.NewsGroupBox.Margin = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.NewsGroupBox.Name = "NewsGroupBox"
        Me.NewsGroupBox.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.NewsGroupBox.Size = New System.Drawing.Size(646, 214)
        Me.NewsGroupBox.TabIndex = 4
        Me.NewsGroupBox.TabStop = False
        Me.NewsGroupBox.Text = "Lastest DorraNex News Headlines:"
        '
        'BrowserShadowPanel
        '
        Me.BrowserShadowPanel.Controls.Add(Me.NewsBrowser)
        Me.BrowserShadowPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BrowserShadowPanel.Location = New System.Drawing.Point(8, 17)
        Me.BrowserShadowPanel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 6)
        Me.BrowserShadowPanel.Name = "BrowserShadowPanel"
        Me.BrowserShadowPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BrowserShadowPanel.Size = New System.Drawing.Size(630, 189)
        Me.BrowserShadowPanel.TabIndex = 5
        Me.BrowserShadowPanel.Text = "ShadowPanel"
        '
        'NewsBrowser
        '
        Me.NewsBrowser.Cursor = System.Windows.Forms.Cursors.Default
        Me.NewsBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NewsBrowser.Location = New System.Drawing.Point(3, 3)
        Me.NewsBrowser.Name = "NewsBrowser"
        Me.NewsBrowser.Size = New System.Drawing.Size(624, 183)
        Me.NewsBrowser.TabIndex = 0
        '
        'BottomToolStrip
        '
        Me.BottomToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomToolStrip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BottomToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BottomToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolShowNews, Me.toolCompanyInfo, Me.toolLibraryEditor, Me.sepNews, Me.toolWebBrowser, Me.toolInspectionHistory})
        Me.BottomToolStrip.Location = New System.Drawing.Point(8, 591)
        Me.BottomToolStrip.Margin = New System.Windows.Forms.Padding(8, 0, 8, 6)
        Me.BottomToolStrip.Name = "BottomToolStrip"
        Me.BottomToolStrip.Padding = New System.Windows.Forms.Padding(2, 1, 1, 0)
        Me.BottomToolStrip.Size = New System.Drawing.Size(646, 41)
        Me.BottomToolStrip.TabIndex = 5
        Me.BottomToolStrip.Text = "ToolStrip2"
        '
        'toolShowNews
        '
        Me.toolShowNews.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.toolShowNews.AutoSize = False
        Me.toolShowNews.Image = My.Resources.Resources.Newspaper_X
        Me.toolShowNews.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolShowNews.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolShowNews.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.toolShowNews.Name = "toolShowNews"
        Me.toolShowNews.Size = New System.Drawing.Size(80, 36)
        Me.toolShowNews.Text = "Hide News"
        Me.toolShowNews.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolShowNews.ToolTipText = "Shows or hides the news panel"
        '
        'toolCompanyInfo
        '
        Me.toolCompanyInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.toolCompanyInfo.Image = My.Resources.Resources.Properties
        Me.toolCompanyInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCompanyInfo.Name = "toolCompanyInfo"
        Me.toolCompanyInfo.Size = New System.Drawing.Size(88, 37)
        Me.toolCompanyInfo.Text = "Company Info"
        Me.toolCompanyInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.toolCompanyInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolCompanyInfo.ToolTipText = "Edits your company information"
        '
        'toolLibraryEditor
        '
        Me.toolLibraryEditor.Image = CType(resources.GetObject("toolLibraryEditor.Image"), System.Drawing.Image)
        Me.toolLibraryEditor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolLibraryEditor.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.toolLibraryEditor.Name = "toolLibraryEditor"
        Me.toolLibraryEditor.Size = New System.Drawing.Size(87, 37)
        Me.toolLibraryEditor.Text = "Library Editor"
        Me.toolLibraryEditor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolLibraryEditor.ToolTipText = "Opens the Library Editor"
        '
        'sepNews
        '
        Me.sepNews.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.sepNews.Name = "sepNews"
        Me.sepNews.Size = New System.Drawing.Size(6, 40)
        '
        'toolWebBrowser
        '
        Me.toolWebBrowser.Image = My.Resources.Resources.Toolbar_Web
        Me.toolWebBrowser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolWebBrowser.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.toolWebBrowser.Name = "toolWebBrowser"
        Me.toolWebBrowser.Size = New System.Drawing.Size(89, 37)
        Me.toolWebBrowser.Text = "Web Browser"
        Me.toolWebBrowser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolWebBrowser.ToolTipText = "Opens the integrated Web Browser"
        '
        'toolInspectionHistory
        '
        Me.toolInspectionHistory.Image = CType(resources.GetObject("toolInspectionHistory.Image"), System.Drawing.Image)
        Me.toolInspectionHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolInspectionHistory.Name = "toolInspectionHistory"
        Me.toolInspectionHistory.Size = New System.Drawing.Size(113, 37)
        Me.toolInspectionHistory.Text = "Inspection History"
        Me.toolInspectionHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.toolInspectionHistory.ToolTipText = "Shows the inspection history list"
        '
        'MainTableLayoutPanel
        '
        Me.MainTableLayoutPanel.ColumnCount = 1
        Me.MainTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainTableLayoutPanel.Controls.Add(Me.InspectionListGroup, 0, 0)
        Me.MainTableLayoutPanel.Controls.Add(Me.BottomToolStrip, 0, 2)
        Me.MainTableLayoutPanel.Controls.Add(Me.NewsGroupBox, 0, 1)
        Me.MainTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTableLayoutPanel.Location = New System.Drawing.Point(358, 80)
        Me.MainTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTableLayoutPanel.Name = "MainTableLayoutPanel"
        Me.MainTableLayoutPanel.RowCount = 3
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 62.34234!))
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 37.65766!))
        Me.MainTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MainTableLayoutPanel.Size = New System.Drawing.Size(662, 638)
        Me.MainTableLayoutPanel.TabIndex = 0
        '
        'Banner1
        '
        Me.Banner1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Banner1.BannerImage = CType(resources.GetObject("Banner1.BannerImage"), System.Drawing.Image)
        Me.Banner1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Banner1.Location = New System.Drawing.Point(0, 24)
        Me.Banner1.Margin = New System.Windows.Forms.Padding(0)
        Me.Banner1.Name = "Banner1"
        Me.Banner1.Size = New System.Drawing.Size(1020, 56)
        Me.Banner1.TabIndex = 7
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.OnlineToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.mnuDebug})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1020, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintInspection, Me.ToolStripMenuItem1, Me.mnuFieldCheckSheet, Me.mnuFileDivider1, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'mnuPrintInspection
        '
        Me.mnuPrintInspection.Name = "mnuPrintInspection"
        Me.mnuPrintInspection.Size = New System.Drawing.Size(215, 22)
        Me.mnuPrintInspection.Text = "Print Selected Inspection"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(212, 6)
        '
        'mnuFieldCheckSheet
        '
        Me.mnuFieldCheckSheet.Name = "mnuFieldCheckSheet"
        Me.mnuFieldCheckSheet.Size = New System.Drawing.Size(215, 22)
        Me.mnuFieldCheckSheet.Text = "View Field Check Sheets"
        '
        'mnuFileDivider1
        '
        Me.mnuFileDivider1.Name = "mnuFileDivider1"
        Me.mnuFileDivider1.Size = New System.Drawing.Size(212, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(215, 22)
        Me.mnuExit.Text = "Exit DorraNex Residential"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCompanyInfo})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'mnuCompanyInfo
        '
        Me.mnuCompanyInfo.Name = "mnuCompanyInfo"
        Me.mnuCompanyInfo.Size = New System.Drawing.Size(201, 22)
        Me.mnuCompanyInfo.Text = "Company Information..."
        '
        'OnlineToolStripMenuItem
        '
        Me.OnlineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClientUploads, Me.mnuUpdateCheck, Me.mnuActivation, Me.ToolStripMenuItem3, Me.mnuTechSupport, Me.mnuGoToMeeting, Me.mnuOnlineDivider1, Me.mnuChatRoom, Me.mnuEvbenorWebsite})
        Me.OnlineToolStripMenuItem.Name = "OnlineToolStripMenuItem"
        Me.OnlineToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.OnlineToolStripMenuItem.Text = "Online"
        '
        'mnuClientUploads
        '
        Me.mnuClientUploads.Name = "mnuClientUploads"
        Me.mnuClientUploads.Size = New System.Drawing.Size(238, 22)
        Me.mnuClientUploads.Text = "Manage Client Web Uploads"
        '
        'mnuUpdateCheck
        '
        Me.mnuUpdateCheck.Name = "mnuUpdateCheck"
        Me.mnuUpdateCheck.Size = New System.Drawing.Size(238, 22)
        Me.mnuUpdateCheck.Text = "Check for Updates"
        '
        'mnuActivation
        '
        Me.mnuActivation.Name = "mnuActivation"
        Me.mnuActivation.Size = New System.Drawing.Size(238, 22)
        Me.mnuActivation.Text = "Update Activation..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(235, 6)
        '
        'mnuTechSupport
        '
        Me.mnuTechSupport.Name = "mnuTechSupport"
        Me.mnuTechSupport.Size = New System.Drawing.Size(238, 22)
        Me.mnuTechSupport.Text = "Upload File to Technical Support"
        '
        'mnuGoToMeeting
        '
        Me.mnuGoToMeeting.Name = "mnuGoToMeeting"
        Me.mnuGoToMeeting.Size = New System.Drawing.Size(238, 22)
        Me.mnuGoToMeeting.Text = "Run GoToMeeting..."
        '
        'mnuOnlineDivider1
        '
        Me.mnuOnlineDivider1.Name = "mnuOnlineDivider1"
        Me.mnuOnlineDivider1.Size = New System.Drawing.Size(235, 6)
        '
        'mnuChatRoom
        '
        Me.mnuChatRoom.Name = "mnuChatRoom"
        Me.mnuChatRoom.Size = New System.Drawing.Size(238, 22)
        Me.mnuChatRoom.Text = "Internet Chat Room"
        '
        'mnuEvbenorWebsite
        '
        Me.mnuEvbenorWebsite.Name = "mnuEvbenorWebsite"
        Me.mnuEvbenorWebsite.Size = New System.Drawing.Size(238, 22)
        Me.mnuEvbenorWebsite.Text = "SydeLia Website"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContacts, Me.mnuExportContacts, Me.mnuMasterLineItems, Me.mnuMarketing, Me.mnuImportRealtors3, Me.mnuImportRealtors4, Me.mnuToolsDivider1, Me.mnuBackup, Me.mnuRestore, Me.ToolStripSeparator5, Me.mnuConfigureDynamicMenu, Me.mnuProgramOptions})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'mnuContacts
        '
        Me.mnuContacts.Name = "mnuContacts"
        Me.mnuContacts.Size = New System.Drawing.Size(236, 22)
        Me.mnuContacts.Text = "Manage Contacts..."
        '
        'mnuExportContacts
        '
        Me.mnuExportContacts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItemExportContacts})
        Me.mnuExportContacts.Name = "mnuExportContacts"
        Me.mnuExportContacts.Size = New System.Drawing.Size(236, 22)
        Me.mnuExportContacts.Text = "Export..."
        '
        'mnuItemExportContacts
        '
        Me.mnuItemExportContacts.Name = "mnuItemExportContacts"
        Me.mnuItemExportContacts.Size = New System.Drawing.Size(140, 22)
        Me.mnuItemExportContacts.Text = "Contacts..."
        '
        'mnuMasterLineItems
        '
        Me.mnuMasterLineItems.Name = "mnuMasterLineItems"
        Me.mnuMasterLineItems.Size = New System.Drawing.Size(236, 22)
        Me.mnuMasterLineItems.Text = "Master Invoice Line Items..."
        '
        'mnuMarketing
        '
        Me.mnuMarketing.Name = "mnuMarketing"
        Me.mnuMarketing.Size = New System.Drawing.Size(236, 22)
        Me.mnuMarketing.Text = "Referral Marketing..."
        Me.mnuMarketing.Visible = False
        '
        'mnuImportRealtors3
        '
        Me.mnuImportRealtors3.Name = "mnuImportRealtors3"
        Me.mnuImportRealtors3.Size = New System.Drawing.Size(236, 22)
        Me.mnuImportRealtors3.Text = "Import R3 Realtors/Referrals..."
        '
        'mnuImportRealtors4
        '
        Me.mnuImportRealtors4.Name = "mnuImportRealtors4"
        Me.mnuImportRealtors4.Size = New System.Drawing.Size(236, 22)
        Me.mnuImportRealtors4.Text = "Import R4 Realtors/Referrals..."
        '
        'mnuToolsDivider1
        '
        Me.mnuToolsDivider1.Name = "mnuToolsDivider1"
        Me.mnuToolsDivider1.Size = New System.Drawing.Size(233, 6)
        '
        'mnuBackup
        '
        Me.mnuBackup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBackupInspections, Me.mnuBackupSystemFiles})
        Me.mnuBackup.Name = "mnuBackup"
        Me.mnuBackup.Size = New System.Drawing.Size(236, 22)
        Me.mnuBackup.Text = "Backup..."
        '
        'mnuBackupInspections
        '
        Me.mnuBackupInspections.Name = "mnuBackupInspections"
        Me.mnuBackupInspections.Size = New System.Drawing.Size(152, 22)
        Me.mnuBackupInspections.Text = "Inspections..."
        '
        'mnuBackupSystemFiles
        '
        Me.mnuBackupSystemFiles.Name = "mnuBackupSystemFiles"
        Me.mnuBackupSystemFiles.Size = New System.Drawing.Size(152, 22)
        Me.mnuBackupSystemFiles.Text = "System Files"
        '
        'mnuRestore
        '
        Me.mnuRestore.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRestoreInspections, Me.mnuRestoreSystemFiles})
        Me.mnuRestore.Name = "mnuRestore"
        Me.mnuRestore.Size = New System.Drawing.Size(236, 22)
        Me.mnuRestore.Text = "Restore..."
        '
        'mnuRestoreInspections
        '
        Me.mnuRestoreInspections.Name = "mnuRestoreInspections"
        Me.mnuRestoreInspections.Size = New System.Drawing.Size(152, 22)
        Me.mnuRestoreInspections.Text = "Inspections..."
        '
        'mnuRestoreSystemFiles
        '
        Me.mnuRestoreSystemFiles.Name = "mnuRestoreSystemFiles"
        Me.mnuRestoreSystemFiles.Size = New System.Drawing.Size(152, 22)
        Me.mnuRestoreSystemFiles.Text = "System Files"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(233, 6)
        '
        'mnuConfigureDynamicMenu
        '
        Me.mnuConfigureDynamicMenu.Name = "mnuConfigureDynamicMenu"
        Me.mnuConfigureDynamicMenu.Size = New System.Drawing.Size(236, 22)
        Me.mnuConfigureDynamicMenu.Text = "Configure Mouse Menu..."
        '
        'mnuProgramOptions
        '
        Me.mnuProgramOptions.Name = "mnuProgramOptions"
        Me.mnuProgramOptions.Size = New System.Drawing.Size(236, 22)
        Me.mnuProgramOptions.Text = "Program Options..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewManual, Me.mnuViewFAQ, Me.ToolStripMenuItem4, Me.mnuEmailTechSupport, Me.ToolStripMenuItem2, Me.mnuAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'mnuViewManual
        '
        Me.mnuViewManual.Name = "mnuViewManual"
        Me.mnuViewManual.Size = New System.Drawing.Size(256, 22)
        Me.mnuViewManual.Text = "View DorraNex Residential Manual"
        '
        'mnuViewFAQ
        '
        Me.mnuViewFAQ.Name = "mnuViewFAQ"
        Me.mnuViewFAQ.Size = New System.Drawing.Size(256, 22)
        Me.mnuViewFAQ.Text = "View Frequently Asked Questions"
        Me.mnuViewFAQ.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(253, 6)
        '
        'mnuEmailTechSupport
        '
        Me.mnuEmailTechSupport.Name = "mnuEmailTechSupport"
        Me.mnuEmailTechSupport.Size = New System.Drawing.Size(256, 22)
        Me.mnuEmailTechSupport.Text = "Send an Email Technical Support"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(253, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(256, 22)
        Me.mnuAbout.Text = "About DorraNex Residential"
        '
        'mnuDebug
        '
        Me.mnuDebug.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuResolutions})
        Me.mnuDebug.Name = "mnuDebug"
        Me.mnuDebug.Size = New System.Drawing.Size(50, 20)
        Me.mnuDebug.Text = "Debug"
        '
        'menuResolutions
        '
        Me.menuResolutions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.res1024x768, Me.res768x1024, Me.X480ToolStripMenuItem, Me.X600ToolStripMenuItem, Me.X600ToolStripMenuItem1, Me.X1200ToolStripMenuItem})
        Me.menuResolutions.Name = "menuResolutions"
        Me.menuResolutions.Size = New System.Drawing.Size(176, 22)
        Me.menuResolutions.Text = "Set resolution to..."
        '
        'res1024x768
        '
        Me.res1024x768.Name = "res1024x768"
        Me.res1024x768.Size = New System.Drawing.Size(133, 22)
        Me.res1024x768.Text = "1024x768"
        '
        'res768x1024
        '
        Me.res768x1024.Name = "res768x1024"
        Me.res768x1024.Size = New System.Drawing.Size(133, 22)
        Me.res768x1024.Text = "768x1024"
        '
        'X480ToolStripMenuItem
        '
        Me.X480ToolStripMenuItem.Name = "X480ToolStripMenuItem"
        Me.X480ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.X480ToolStripMenuItem.Text = "800x480"
        '
        'X600ToolStripMenuItem
        '
        Me.X600ToolStripMenuItem.Name = "X600ToolStripMenuItem"
        Me.X600ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.X600ToolStripMenuItem.Text = "800x600"
        '
        'X600ToolStripMenuItem1
        '
        Me.X600ToolStripMenuItem1.Name = "X600ToolStripMenuItem1"
        Me.X600ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.X600ToolStripMenuItem1.Text = "1024x600"
        '
        'X1200ToolStripMenuItem
        '
        Me.X1200ToolStripMenuItem.Name = "X1200ToolStripMenuItem"
        Me.X1200ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.X1200ToolStripMenuItem.Text = "800x1200"
        '
        'NewNewsTimer
        '
        Me.NewNewsTimer.Interval = 800
        '
        'WelcomePicture
        '
        Me.WelcomePicture.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.WelcomePicture.BackgroundImage = My.Resources.Resources.WelcomePicture_BackgroundImage
        Me.WelcomePicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.WelcomePicture.Dock = System.Windows.Forms.DockStyle.Left
        Me.WelcomePicture.Location = New System.Drawing.Point(0, 80)
        Me.WelcomePicture.Margin = New System.Windows.Forms.Padding(0)
        Me.WelcomePicture.Name = "WelcomePicture"
        Me.WelcomePicture.Size = New System.Drawing.Size(358, 638)
        Me.WelcomePicture.TabIndex = 1
        Me.WelcomePicture.TabStop = False
        '
        'InspectionList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.MainTableLayoutPanel)
        Me.Controls.Add(Me.WelcomePicture)
        Me.Controls.Add(Me.Banner1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "InspectionList"
        Me.Size = New System.Drawing.Size(1020, 718)
        Me.Text = "Inspection List"
        Me.InspectionListGroup.ResumeLayout(False)
        Me.InspectionListGroup.PerformLayout()
        Me.InspectionListTableLayoutPanel.ResumeLayout(False)
        Me.InspectionListToolStrip.ResumeLayout(False)
        Me.InspectionListToolStrip.PerformLayout()
        Me.ListShadowPanel.ResumeLayout(False)
        CType(Me.InspectionsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NewsGroupBox.ResumeLayout(False)
        Me.BrowserShadowPanel.ResumeLayout(False)
        Me.BottomToolStrip.ResumeLayout(False)
        Me.BottomToolStrip.PerformLayout()
        Me.MainTableLayoutPanel.ResumeLayout(False)
        Me.MainTableLayoutPanel.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.WelcomePicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InspectionsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents InspectionListGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NewsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents InspectionListToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolRename As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolBackup As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolRestore As System.Windows.Forms.ToolStripButton
    Friend WithEvents BottomToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents toolLibraryEditor As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents WelcomePicture As System.Windows.Forms.PictureBox
    Friend WithEvents Banner1 As DorraNex.Common.Controls.Banner
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkShowCoverPicture As System.Windows.Forms.CheckBox
    Friend WithEvents ListShadowPanel As BriroZo.Controls.ShadowPanel
    Friend WithEvents BrowserShadowPanel As BriroZo.Controls.ShadowPanel
    Friend WithEvents CoverPicturePreview As DorraNex.Common.Controls.CoverPicturePreview
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolMap As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolDirections As System.Windows.Forms.ToolStripButton
    Friend WithEvents InspectionListTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents toolWebBrowser As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolShowNews As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepNews As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewNewsTimer As System.Windows.Forms.Timer
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolInspectionHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolGeneralInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuPrintInspection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProgramOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewFAQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCompanyInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuCompanyInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdateCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMarketing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsBrowser As BriroZo.Controls.CachedBrowser
    Friend WithEvents mnuImportRealtors3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportRealtors4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFieldCheckSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileDivider1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOnlineDivider1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChatRoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEvbenorWebsite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMasterLineItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsDivider1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGoToMeeting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClientUploads As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTechSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuConfigureDynamicMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuResolutions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents res1024x768 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents res768x1024 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X480ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X600ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X600ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents X1200ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStreet As DorraNex.Common.Controls.Columns.UnWrapTextColumn
    Friend WithEvents colCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZipCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mileage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastOpened As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpacer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEmailTechSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemExportContacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupInspections As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupSystemFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestoreInspections As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestoreSystemFiles As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
