Namespace MDIPanels
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LibraryEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LibraryEditor))
        Me.NarrativesLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.slThumbnails = New DorraNex.Common.Controls.SmartList
        Me.slvThumbnails = New DorraNex.Common.Controls.ThumbnailsSmartListView
        Me.slNarratives = New DorraNex.Common.Controls.SmartList
        Me.slvNarratives = New DorraNex.Common.Controls.NarrativesSmartListView
        Me.slCategories = New DorraNex.Common.Controls.SmartList
        Me.slComponents = New DorraNex.Common.Controls.SmartList
        Me.LibraryNotesEditBox = New DorraNex.Common.Controls.EditBox
        Me.tlpSections = New System.Windows.Forms.TableLayoutPanel
        Me.btnShowSelected = New System.Windows.Forms.Button
        Me.slSections = New DorraNex.Common.Controls.SmartList
        Me.pnlNarrativeEditor = New System.Windows.Forms.Panel
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.MainNarrativeEditor = New DorraNex.Common.Controls.NarrativeEditor
        Me.TabControl_LibraryEditor = New System.Windows.Forms.TabControl
        Me.TabPage_LibraryEditor = New System.Windows.Forms.TabPage
        Me.TabPage_Forms = New System.Windows.Forms.TabPage
        Me.dcmForms = New DorraNex.Common.Controls.DocumentCollectionManager
        Me.TabPage_Contracts = New System.Windows.Forms.TabPage
        Me.dcmContracts = New DorraNex.Common.Controls.DocumentCollectionManager
        Me.TabPage_Letters = New System.Windows.Forms.TabPage
        Me.dcmLetters = New DorraNex.Common.Controls.DocumentCollectionManager
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.toolCloseLibraryEditor = New System.Windows.Forms.ToolStripMenuItem
        Me.toolExitApp = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCompanyInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.LibraryMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.toolSelectLibrary = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.toolCreateLibrary = New System.Windows.Forms.ToolStripMenuItem
        Me.toolRenameLibrary = New System.Windows.Forms.ToolStripMenuItem
        Me.toolDeleteLibrary = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolBackupLibrary = New System.Windows.Forms.ToolStripMenuItem
        Me.toolRestoreLibrary = New System.Windows.Forms.ToolStripMenuItem
        Me.toolImportR3Library = New System.Windows.Forms.ToolStripMenuItem
        Me.BookmarksMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.toolBookmark = New System.Windows.Forms.ToolStripMenuItem
        Me.toolJumpToBookmark = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOnline = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTechSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGoToMeeting = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.toolAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.MainBanner = New DorraNex.Common.Controls.CloseButtonBanner
        Me.ShadowPanel2 = New BriroZo.Controls.ShadowPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnPreviewPrint = New System.Windows.Forms.Button
        Me.btnEditGeneralInfo = New System.Windows.Forms.Button
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.toolImportR4Library = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEmailTechSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.NarrativesLayoutPanel.SuspendLayout()
        Me.tlpSections.SuspendLayout()
        Me.pnlNarrativeEditor.SuspendLayout()
        Me.TabControl_LibraryEditor.SuspendLayout()
        Me.TabPage_LibraryEditor.SuspendLayout()
        Me.TabPage_Forms.SuspendLayout()
        Me.TabPage_Contracts.SuspendLayout()
        Me.TabPage_Letters.SuspendLayout()
        Me.MainMenuStrip.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'NarrativesLayoutPanel
        '
        Me.NarrativesLayoutPanel.ColumnCount = 4
        Me.NarrativesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.NarrativesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.NarrativesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.NarrativesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.NarrativesLayoutPanel.Controls.Add(Me.slThumbnails, 3, 1)
        Me.NarrativesLayoutPanel.Controls.Add(Me.slNarratives, 1, 1)
        Me.NarrativesLayoutPanel.Controls.Add(Me.slCategories, 1, 0)
        Me.NarrativesLayoutPanel.Controls.Add(Me.slComponents, 2, 0)
        Me.NarrativesLayoutPanel.Controls.Add(Me.LibraryNotesEditBox, 3, 0)
        Me.NarrativesLayoutPanel.Controls.Add(Me.tlpSections, 0, 0)
        Me.NarrativesLayoutPanel.Controls.Add(Me.pnlNarrativeEditor, 1, 2)
        Me.NarrativesLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NarrativesLayoutPanel.Location = New System.Drawing.Point(1, 3)
        Me.NarrativesLayoutPanel.Name = "NarrativesLayoutPanel"
        Me.NarrativesLayoutPanel.RowCount = 3
        Me.NarrativesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.NarrativesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.NarrativesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.NarrativesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.NarrativesLayoutPanel.Size = New System.Drawing.Size(1005, 637)
        Me.NarrativesLayoutPanel.TabIndex = 0
        '
        'slThumbnails
        '
        Me.slThumbnails.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slThumbnails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slThumbnails.Location = New System.Drawing.Point(756, 194)
        Me.slThumbnails.Name = "slThumbnails"
        Me.slThumbnails.Padding = New System.Windows.Forms.Padding(1)
        Me.NarrativesLayoutPanel.SetRowSpan(Me.slThumbnails, 2)
        Me.slThumbnails.Size = New System.Drawing.Size(246, 440)
        Me.slThumbnails.SmartListView = Me.slvThumbnails
        Me.slThumbnails.TabIndex = 8
        Me.slThumbnails.Text = "Narrative Pictures"
        '
        'slvThumbnails
        '
        '
        'slNarratives
        '
        Me.slNarratives.BackColor = System.Drawing.SystemColors.ControlDark
        Me.NarrativesLayoutPanel.SetColumnSpan(Me.slNarratives, 2)
        Me.slNarratives.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slNarratives.Location = New System.Drawing.Point(254, 194)
        Me.slNarratives.Name = "slNarratives"
        Me.slNarratives.Padding = New System.Windows.Forms.Padding(1)
        Me.slNarratives.ShowInPlaceEditor = True
        Me.slNarratives.Size = New System.Drawing.Size(496, 216)
        Me.slNarratives.SmartListView = Me.slvNarratives
        Me.slNarratives.TabIndex = 4
        Me.slNarratives.Text = "Narratives"
        '
        'slvNarratives
        '
        '
        'slCategories
        '
        Me.slCategories.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slCategories.Location = New System.Drawing.Point(254, 3)
        Me.slCategories.Name = "slCategories"
        Me.slCategories.Padding = New System.Windows.Forms.Padding(1)
        Me.slCategories.Size = New System.Drawing.Size(245, 185)
        Me.slCategories.TabIndex = 2
        Me.slCategories.Text = "Categories"
        '
        'slComponents
        '
        Me.slComponents.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slComponents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slComponents.Location = New System.Drawing.Point(505, 3)
        Me.slComponents.Name = "slComponents"
        Me.slComponents.Padding = New System.Windows.Forms.Padding(1)
        Me.slComponents.Size = New System.Drawing.Size(245, 185)
        Me.slComponents.TabIndex = 3
        Me.slComponents.Text = "Components"
        '
        'LibraryNotesEditBox
        '
        Me.LibraryNotesEditBox.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LibraryNotesEditBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LibraryNotesEditBox.DynamicMenuGroup = Nothing
        Me.LibraryNotesEditBox.Location = New System.Drawing.Point(757, 4)
        Me.LibraryNotesEditBox.Margin = New System.Windows.Forms.Padding(4)
        Me.LibraryNotesEditBox.Name = "LibraryNotesEditBox"
        Me.LibraryNotesEditBox.Padding = New System.Windows.Forms.Padding(1)
        Me.LibraryNotesEditBox.Size = New System.Drawing.Size(244, 183)
        Me.LibraryNotesEditBox.TabIndex = 7
        Me.LibraryNotesEditBox.Text = "Library Notes"
        '
        'tlpSections
        '
        Me.tlpSections.BackColor = System.Drawing.Color.Transparent
        Me.tlpSections.ColumnCount = 1
        Me.tlpSections.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSections.Controls.Add(Me.btnShowSelected, 0, 1)
        Me.tlpSections.Controls.Add(Me.slSections, 0, 0)
        Me.tlpSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSections.Location = New System.Drawing.Point(0, 0)
        Me.tlpSections.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpSections.Name = "tlpSections"
        Me.tlpSections.RowCount = 2
        Me.NarrativesLayoutPanel.SetRowSpan(Me.tlpSections, 3)
        Me.tlpSections.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSections.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpSections.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSections.Size = New System.Drawing.Size(251, 637)
        Me.tlpSections.TabIndex = 9
        '
        'btnShowSelected
        '
        Me.btnShowSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShowSelected.Location = New System.Drawing.Point(2, 610)
        Me.btnShowSelected.Margin = New System.Windows.Forms.Padding(2)
        Me.btnShowSelected.Name = "btnShowSelected"
        Me.btnShowSelected.Size = New System.Drawing.Size(247, 25)
        Me.btnShowSelected.TabIndex = 11
        Me.btnShowSelected.Text = "Show Pre-Selected Narratives"
        Me.btnShowSelected.UseVisualStyleBackColor = True
        '
        'slSections
        '
        Me.slSections.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slSections.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.slSections.Location = New System.Drawing.Point(3, 3)
        Me.slSections.Name = "slSections"
        Me.slSections.Padding = New System.Windows.Forms.Padding(1)
        Me.slSections.Size = New System.Drawing.Size(245, 602)
        Me.slSections.TabIndex = 1
        Me.slSections.Text = "Sections"
        '
        'pnlNarrativeEditor
        '
        Me.NarrativesLayoutPanel.SetColumnSpan(Me.pnlNarrativeEditor, 2)
        Me.pnlNarrativeEditor.Controls.Add(Me.btnSave)
        Me.pnlNarrativeEditor.Controls.Add(Me.btnCancel)
        Me.pnlNarrativeEditor.Controls.Add(Me.MainNarrativeEditor)
        Me.pnlNarrativeEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNarrativeEditor.Location = New System.Drawing.Point(251, 413)
        Me.pnlNarrativeEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlNarrativeEditor.Name = "pnlNarrativeEditor"
        Me.pnlNarrativeEditor.Size = New System.Drawing.Size(502, 224)
        Me.pnlNarrativeEditor.TabIndex = 10
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(330, 196)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(416, 196)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'MainNarrativeEditor
        '
        Me.MainNarrativeEditor.AllowExpand = True
        Me.MainNarrativeEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainNarrativeEditor.Location = New System.Drawing.Point(0, 0)
        Me.MainNarrativeEditor.LockDetails = False
        Me.MainNarrativeEditor.LockReferenceNotes = False
        Me.MainNarrativeEditor.Name = "MainNarrativeEditor"
        Me.MainNarrativeEditor.Padding = New System.Windows.Forms.Padding(1)
        Me.MainNarrativeEditor.Size = New System.Drawing.Size(502, 224)
        Me.MainNarrativeEditor.TabIndex = 7
        Me.MainNarrativeEditor.Text = "Narrative Details"
        '
        'TabControl_LibraryEditor
        '
        Me.TabControl_LibraryEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl_LibraryEditor.Controls.Add(Me.TabPage_LibraryEditor)
        Me.TabControl_LibraryEditor.Controls.Add(Me.TabPage_Forms)
        Me.TabControl_LibraryEditor.Controls.Add(Me.TabPage_Contracts)
        Me.TabControl_LibraryEditor.Controls.Add(Me.TabPage_Letters)
        Me.TabControl_LibraryEditor.Location = New System.Drawing.Point(5, 88)
        Me.TabControl_LibraryEditor.Margin = New System.Windows.Forms.Padding(3, 8, 6, 6)
        Me.TabControl_LibraryEditor.Name = "TabControl_LibraryEditor"
        Me.TabControl_LibraryEditor.SelectedIndex = 0
        Me.TabControl_LibraryEditor.Size = New System.Drawing.Size(1017, 669)
        Me.TabControl_LibraryEditor.TabIndex = 0
        '
        'TabPage_LibraryEditor
        '
        Me.TabPage_LibraryEditor.Controls.Add(Me.NarrativesLayoutPanel)
        Me.TabPage_LibraryEditor.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_LibraryEditor.Name = "TabPage_LibraryEditor"
        Me.TabPage_LibraryEditor.Padding = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.TabPage_LibraryEditor.Size = New System.Drawing.Size(1009, 643)
        Me.TabPage_LibraryEditor.TabIndex = 0
        Me.TabPage_LibraryEditor.Text = "Narratives"
        Me.TabPage_LibraryEditor.UseVisualStyleBackColor = True
        '
        'TabPage_Forms
        '
        Me.TabPage_Forms.Controls.Add(Me.dcmForms)
        Me.TabPage_Forms.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Forms.Name = "TabPage_Forms"
        Me.TabPage_Forms.Padding = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.TabPage_Forms.Size = New System.Drawing.Size(1009, 643)
        Me.TabPage_Forms.TabIndex = 1
        Me.TabPage_Forms.Text = "Forms"
        Me.TabPage_Forms.UseVisualStyleBackColor = True
        '
        'dcmForms
        '
        Me.dcmForms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dcmForms.Items = Nothing
        Me.dcmForms.ListHeading = "Forms"
        Me.dcmForms.Location = New System.Drawing.Point(1, 3)
        Me.dcmForms.Name = "dcmForms"
        Me.dcmForms.Size = New System.Drawing.Size(1005, 637)
        Me.dcmForms.TabIndex = 0
        '
        'TabPage_Contracts
        '
        Me.TabPage_Contracts.Controls.Add(Me.dcmContracts)
        Me.TabPage_Contracts.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Contracts.Name = "TabPage_Contracts"
        Me.TabPage_Contracts.Padding = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.TabPage_Contracts.Size = New System.Drawing.Size(1009, 643)
        Me.TabPage_Contracts.TabIndex = 2
        Me.TabPage_Contracts.Text = "Contracts"
        Me.TabPage_Contracts.UseVisualStyleBackColor = True
        '
        'dcmContracts
        '
        Me.dcmContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dcmContracts.Items = Nothing
        Me.dcmContracts.ListHeading = "Contracts"
        Me.dcmContracts.Location = New System.Drawing.Point(1, 3)
        Me.dcmContracts.Name = "dcmContracts"
        Me.dcmContracts.Size = New System.Drawing.Size(1005, 637)
        Me.dcmContracts.TabIndex = 0
        '
        'TabPage_Letters
        '
        Me.TabPage_Letters.Controls.Add(Me.dcmLetters)
        Me.TabPage_Letters.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Letters.Name = "TabPage_Letters"
        Me.TabPage_Letters.Padding = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.TabPage_Letters.Size = New System.Drawing.Size(1009, 643)
        Me.TabPage_Letters.TabIndex = 3
        Me.TabPage_Letters.Text = "Letters"
        Me.TabPage_Letters.UseVisualStyleBackColor = True
        '
        'dcmLetters
        '
        Me.dcmLetters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dcmLetters.Items = Nothing
        Me.dcmLetters.ListHeading = "Letters"
        Me.dcmLetters.Location = New System.Drawing.Point(1, 3)
        Me.dcmLetters.Name = "dcmLetters"
        Me.dcmLetters.Size = New System.Drawing.Size(1005, 637)
        Me.dcmLetters.TabIndex = 0
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditToolStripMenuItem, Me.LibraryMenu, Me.BookmarksMenu, Me.mnuOnline, Me.HelpMenu})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.Size = New System.Drawing.Size(1027, 24)
        Me.MainMenuStrip.TabIndex = 2
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolCloseLibraryEditor, Me.toolExitApp})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(35, 20)
        Me.FileMenu.Text = "File"
        '
        'toolCloseLibraryEditor
        '
        Me.toolCloseLibraryEditor.Name = "toolCloseLibraryEditor"
        Me.toolCloseLibraryEditor.Size = New System.Drawing.Size(215, 22)
        Me.toolCloseLibraryEditor.Text = "Close Library Editor"
        '
        'toolExitApp
        '
        Me.toolExitApp.Name = "toolExitApp"
        Me.toolExitApp.Size = New System.Drawing.Size(215, 22)
        Me.toolExitApp.Text = "Exit DorraNex Residential"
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
        'LibraryMenu
        '
        Me.LibraryMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolSelectLibrary, Me.ToolStripMenuItem3, Me.toolCreateLibrary, Me.toolRenameLibrary, Me.toolDeleteLibrary, Me.ToolStripMenuItem2, Me.toolBackupLibrary, Me.toolRestoreLibrary, Me.toolImportR3Library, Me.toolImportR4Library})
        Me.LibraryMenu.Name = "LibraryMenu"
        Me.LibraryMenu.Size = New System.Drawing.Size(52, 20)
        Me.LibraryMenu.Text = "Library"
        '
        'toolSelectLibrary
        '
        Me.toolSelectLibrary.Name = "toolSelectLibrary"
        Me.toolSelectLibrary.Size = New System.Drawing.Size(212, 22)
        Me.toolSelectLibrary.Text = "Select Library..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(209, 6)
        '
        'toolCreateLibrary
        '
        Me.toolCreateLibrary.Name = "toolCreateLibrary"
        Me.toolCreateLibrary.Size = New System.Drawing.Size(212, 22)
        Me.toolCreateLibrary.Text = "Create New Library..."
        '
        'toolRenameLibrary
        '
        Me.toolRenameLibrary.Name = "toolRenameLibrary"
        Me.toolRenameLibrary.Size = New System.Drawing.Size(212, 22)
        Me.toolRenameLibrary.Text = "Rename Current Library..."
        '
        'toolDeleteLibrary
        '
        Me.toolDeleteLibrary.Name = "toolDeleteLibrary"
        Me.toolDeleteLibrary.Size = New System.Drawing.Size(212, 22)
        Me.toolDeleteLibrary.Text = "Delete Current Library..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(209, 6)
        '
        'toolBackupLibrary
        '
        Me.toolBackupLibrary.Name = "toolBackupLibrary"
        Me.toolBackupLibrary.Size = New System.Drawing.Size(212, 22)
        Me.toolBackupLibrary.Text = "Backup Library..."
        '
        'toolRestoreLibrary
        '
        Me.toolRestoreLibrary.Name = "toolRestoreLibrary"
        Me.toolRestoreLibrary.Size = New System.Drawing.Size(212, 22)
        Me.toolRestoreLibrary.Text = "Restore Library..."
        '
        'toolImportR3Library
        '
        Me.toolImportR3Library.Name = "toolImportR3Library"
        Me.toolImportR3Library.Size = New System.Drawing.Size(212, 22)
        Me.toolImportR3Library.Text = "Import R3 Library..."
        '
        'BookmarksMenu
        '
        Me.BookmarksMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolBookmark, Me.toolJumpToBookmark})
        Me.BookmarksMenu.Name = "BookmarksMenu"
        Me.BookmarksMenu.Size = New System.Drawing.Size(70, 20)
        Me.BookmarksMenu.Text = "Bookmarks"
        '
        'toolBookmark
        '
        Me.toolBookmark.Name = "toolBookmark"
        Me.toolBookmark.Size = New System.Drawing.Size(232, 22)
        Me.toolBookmark.Text = "Bookmark Narrative"
        '
        'toolJumpToBookmark
        '
        Me.toolJumpToBookmark.Name = "toolJumpToBookmark"
        Me.toolJumpToBookmark.Size = New System.Drawing.Size(232, 22)
        Me.toolJumpToBookmark.Text = "Jump to Bookmarked Narrative"
        '
        'mnuOnline
        '
        Me.mnuOnline.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTechSupport, Me.mnuGoToMeeting})
        Me.mnuOnline.Name = "mnuOnline"
        Me.mnuOnline.Size = New System.Drawing.Size(49, 20)
        Me.mnuOnline.Text = "Online"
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
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEmailTechSupport, Me.ToolStripMenuItem1, Me.toolAbout})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(40, 20)
        Me.HelpMenu.Text = "Help"
        '
        'toolAbout
        '
        Me.toolAbout.Name = "toolAbout"
        Me.toolAbout.Size = New System.Drawing.Size(239, 22)
        Me.toolAbout.Text = "About DorraNex Residential"
        '
        'MainBanner
        '
        Me.MainBanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.MainBanner.BannerImage = CType(resources.GetObject("MainBanner.BannerImage"), System.Drawing.Image)
        Me.MainBanner.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainBanner.Location = New System.Drawing.Point(0, 24)
        Me.MainBanner.Margin = New System.Windows.Forms.Padding(0)
        Me.MainBanner.Name = "MainBanner"
        Me.MainBanner.PrintButtonVisible = False
        Me.MainBanner.Size = New System.Drawing.Size(1027, 56)
        Me.MainBanner.TabIndex = 1
        Me.MainBanner.Text = "Library Editor"
        '
        'ShadowPanel2
        '
        Me.ShadowPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.ShadowPanel2.Location = New System.Drawing.Point(0, 0)
        Me.ShadowPanel2.Name = "ShadowPanel2"
        Me.ShadowPanel2.Padding = New System.Windows.Forms.Padding(8)
        Me.ShadowPanel2.Size = New System.Drawing.Size(0, 0)
        Me.ShadowPanel2.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button1, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.btnPreviewPrint, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.Padding = New System.Windows.Forms.Padding(3)
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(5, 45)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(190, 50)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Show Selected Narratives"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPreviewPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrint.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnPreviewPrint.Location = New System.Drawing.Point(5, 5)
        Me.btnPreviewPrint.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(190, 16)
        Me.btnPreviewPrint.TabIndex = 9
        Me.btnPreviewPrint.Text = "Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'btnEditGeneralInfo
        '
        Me.btnEditGeneralInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEditGeneralInfo.Location = New System.Drawing.Point(5, 42)
        Me.btnEditGeneralInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEditGeneralInfo.Name = "btnEditGeneralInfo"
        Me.btnEditGeneralInfo.Size = New System.Drawing.Size(271, 24)
        Me.btnEditGeneralInfo.TabIndex = 8
        Me.btnEditGeneralInfo.Text = "Edit General Information"
        Me.btnEditGeneralInfo.UseVisualStyleBackColor = True
        '
        'DirtyStateManager
        '
        Me.DirtyStateManager.CancelButton = Me.btnCancel
        Me.DirtyStateManager.OKButton = Me.btnSave
        '
        'toolImportR4Library
        '
        Me.toolImportR4Library.Name = "toolImportR4Library"
        Me.toolImportR4Library.Size = New System.Drawing.Size(208, 22)
        Me.toolImportR4Library.Text = "Import R4 Library..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(236, 6)
        '
        'mnuEmailTechSupport
        '
        Me.mnuEmailTechSupport.Name = "mnuEmailTechSupport"
        Me.mnuEmailTechSupport.Size = New System.Drawing.Size(239, 22)
        Me.mnuEmailTechSupport.Text = "Send an Email Technical Support"
        '
        'LibraryEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.TabControl_LibraryEditor)
        Me.Controls.Add(Me.MainBanner)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "LibraryEditor"
        Me.Size = New System.Drawing.Size(1027, 762)
        Me.Text = "Library Editor"
        Me.NarrativesLayoutPanel.ResumeLayout(False)
        Me.tlpSections.ResumeLayout(False)
        Me.pnlNarrativeEditor.ResumeLayout(False)
        Me.TabControl_LibraryEditor.ResumeLayout(False)
        Me.TabPage_LibraryEditor.ResumeLayout(False)
        Me.TabPage_Forms.ResumeLayout(False)
        Me.TabPage_Contracts.ResumeLayout(False)
        Me.TabPage_Letters.ResumeLayout(False)
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NarrativesLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents slNarratives As DorraNex.Common.Controls.SmartList
    Friend WithEvents slComponents As DorraNex.Common.Controls.SmartList
    Friend WithEvents slCategories As DorraNex.Common.Controls.SmartList
    Friend WithEvents slSections As DorraNex.Common.Controls.SmartList
    Friend WithEvents TabControl_LibraryEditor As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_LibraryEditor As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Forms As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Contracts As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Letters As System.Windows.Forms.TabPage
    Friend WithEvents MainNarrativeEditor As DorraNex.Common.Controls.NarrativeEditor
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MainBanner As DorraNex.Common.Controls.CloseButtonBanner
    Friend WithEvents slThumbnails As DorraNex.Common.Controls.SmartList
    Friend WithEvents dcmForms As DorraNex.Common.Controls.DocumentCollectionManager
    Friend WithEvents dcmContracts As DorraNex.Common.Controls.DocumentCollectionManager
    Friend WithEvents dcmLetters As DorraNex.Common.Controls.DocumentCollectionManager
    Friend WithEvents btnShowSelected As System.Windows.Forms.Button
    Friend WithEvents tlpSections As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LibraryNotesEditBox As DorraNex.Common.Controls.EditBox
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCloseLibraryEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShadowPanel2 As BriroZo.Controls.ShadowPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnEditGeneralInfo As System.Windows.Forms.Button
    Friend WithEvents BookmarksMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolBookmark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolJumpToBookmark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents slvNarratives As DorraNex.Common.Controls.NarrativesSmartListView
    Friend WithEvents slvThumbnails As DorraNex.Common.Controls.ThumbnailsSmartListView
    Friend WithEvents toolExitApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCreateLibrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSelectLibrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolRenameLibrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolDeleteLibrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolBackupLibrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolRestoreLibrary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolImportR3Library As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlNarrativeEditor As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents mnuOnline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTechSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGoToMeeting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCompanyInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEmailTechSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolImportR4Library As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
