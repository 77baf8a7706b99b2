Namespace MDIPanels
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InspectionEditor))
        Me.TableLayoutPanel_LibraryEditor = New System.Windows.Forms.TableLayoutPanel()
        Me.slThumbnails = New DorraNex.Common.Controls.SmartList()
        Me.slvThumbnails = New DorraNex.Common.Controls.ThumbnailsSmartListView()
        Me.CoverPicturePreview = New DorraNex.Common.Controls.CoverPicturePreview()
        Me.slNarratives = New DorraNex.Common.Controls.SmartList()
        Me.slvNarratives = New DorraNex.Common.Controls.NarrativesSmartListView()
        Me.slCategories = New DorraNex.Common.Controls.SmartList()
        Me.slvItemState = New DorraNex.Common.Controls.ItemStateSmartListView()
        Me.slComponents = New DorraNex.Common.Controls.SmartList()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnShowSelectedNarratives = New System.Windows.Forms.Button()
        Me.slSections = New DorraNex.Common.Controls.SmartList()
        Me.pnlNarrativeEditor = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.MainNarrativeEditor = New DorraNex.Common.Controls.NarrativeEditor()
        Me.TabControl_InspectionEditor = New System.Windows.Forms.TabControl()
        Me.TabPage_InspectionEditor = New System.Windows.Forms.TabPage()
        Me.TabPage_Forms = New System.Windows.Forms.TabPage()
        Me.dcmForms = New DorraNex.Common.Controls.DocumentCollectionManager()
        Me.TabPage_Contracts = New System.Windows.Forms.TabPage()
        Me.dcmContracts = New DorraNex.Common.Controls.DocumentCollectionManager()
        Me.TabPage_Letters = New System.Windows.Forms.TabPage()
        Me.dcmLetters = New DorraNex.Common.Controls.DocumentCollectionManager()
        Me.TabPage_Notes = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ebNotes = New DorraNex.Common.Controls.EditBox()
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSummaryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintInvoiceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseInspectionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitAppMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralInfoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditCompany = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedNarrativesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTechSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGoToMeeting = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmailTechSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainLinkBanner = New DorraNex.Common.Controls.CloseButtonBanner()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.TableLayoutPanel_LibraryEditor.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlNarrativeEditor.SuspendLayout()
        Me.TabControl_InspectionEditor.SuspendLayout()
        Me.TabPage_InspectionEditor.SuspendLayout()
        Me.TabPage_Forms.SuspendLayout()
        Me.TabPage_Contracts.SuspendLayout()
        Me.TabPage_Letters.SuspendLayout()
        Me.TabPage_Notes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MainMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel_LibraryEditor
        '
        Me.TableLayoutPanel_LibraryEditor.ColumnCount = 4
        Me.TableLayoutPanel_LibraryEditor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel_LibraryEditor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel_LibraryEditor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel_LibraryEditor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel_LibraryEditor.Controls.Add(Me.slThumbnails, 3, 1)
        Me.TableLayoutPanel_LibraryEditor.Controls.Add(Me.CoverPicturePreview, 3, 0)
        Me.TableLayoutPanel_LibraryEditor.Controls.Add(Me.slNarratives, 1, 1)
        Me.TableLayoutPanel_LibraryEditor.Controls.Add(Me.slCategories, 1, 0)
        Me.TableLayoutPanel_LibraryEditor.Controls.Add(Me.slComponents, 2, 0)
        Me.TableLayoutPanel_LibraryEditor.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel_LibraryEditor.Controls.Add(Me.pnlNarrativeEditor, 1, 2)
        Me.TableLayoutPanel_LibraryEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_LibraryEditor.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel_LibraryEditor.Name = "TableLayoutPanel_LibraryEditor"
        Me.TableLayoutPanel_LibraryEditor.RowCount = 3
        Me.TableLayoutPanel_LibraryEditor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel_LibraryEditor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.03597!))
        Me.TableLayoutPanel_LibraryEditor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.03597!))
        Me.TableLayoutPanel_LibraryEditor.Size = New System.Drawing.Size(1132, 695)
        Me.TableLayoutPanel_LibraryEditor.TabIndex = 0
        '
        'slThumbnails
        '
        Me.slThumbnails.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slThumbnails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slThumbnails.Location = New System.Drawing.Point(852, 211)
        Me.slThumbnails.Name = "slThumbnails"
        Me.slThumbnails.Padding = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel_LibraryEditor.SetRowSpan(Me.slThumbnails, 2)
        Me.slThumbnails.Size = New System.Drawing.Size(277, 481)
        Me.slThumbnails.SmartListView = Me.slvThumbnails
        Me.slThumbnails.TabIndex = 8
        Me.slThumbnails.Text = "Narrative Pictures"
        '
        'CoverPicturePreview
        '
        Me.CoverPicturePreview.BackColor = System.Drawing.Color.Transparent
        Me.CoverPicturePreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CoverPicturePreview.Location = New System.Drawing.Point(852, 0)
        Me.CoverPicturePreview.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.CoverPicturePreview.Name = "CoverPicturePreview"
        Me.CoverPicturePreview.NothingSelected = False
        Me.CoverPicturePreview.Size = New System.Drawing.Size(277, 205)
        Me.CoverPicturePreview.TabIndex = 0
        '
        'slNarratives
        '
        Me.slNarratives.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TableLayoutPanel_LibraryEditor.SetColumnSpan(Me.slNarratives, 2)
        Me.slNarratives.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slNarratives.Location = New System.Drawing.Point(286, 211)
        Me.slNarratives.Name = "slNarratives"
        Me.slNarratives.Padding = New System.Windows.Forms.Padding(1)
        Me.slNarratives.ShowInPlaceEditor = True
        Me.slNarratives.Size = New System.Drawing.Size(560, 167)
        Me.slNarratives.SmartListView = Me.slvNarratives
        Me.slNarratives.TabIndex = 4
        Me.slNarratives.Text = "Narratives"
        '
        'slCategories
        '
        Me.slCategories.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slCategories.Location = New System.Drawing.Point(286, 3)
        Me.slCategories.Name = "slCategories"
        Me.slCategories.Padding = New System.Windows.Forms.Padding(1)
        Me.slCategories.Size = New System.Drawing.Size(277, 202)
        Me.slCategories.SmartListView = Me.slvItemState
        Me.slCategories.TabIndex = 2
        Me.slCategories.Text = "Categories"
        '
        'slComponents
        '
        Me.slComponents.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slComponents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slComponents.Location = New System.Drawing.Point(569, 3)
        Me.slComponents.Name = "slComponents"
        Me.slComponents.Padding = New System.Windows.Forms.Padding(1)
        Me.slComponents.Size = New System.Drawing.Size(277, 202)
        Me.slComponents.SmartListView = Me.slvItemState
        Me.slComponents.TabIndex = 3
        Me.slComponents.Text = "Components"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnShowSelectedNarratives, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.slSections, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel_LibraryEditor.SetRowSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(283, 695)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'btnShowSelectedNarratives
        '
        Me.btnShowSelectedNarratives.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShowSelectedNarratives.Location = New System.Drawing.Point(2, 666)
        Me.btnShowSelectedNarratives.Margin = New System.Windows.Forms.Padding(2)
        Me.btnShowSelectedNarratives.Name = "btnShowSelectedNarratives"
        Me.btnShowSelectedNarratives.Size = New System.Drawing.Size(279, 27)
        Me.btnShowSelectedNarratives.TabIndex = 11
        Me.btnShowSelectedNarratives.Text = "Show Selected Narratives"
        Me.btnShowSelectedNarratives.UseVisualStyleBackColor = True
        '
        'slSections
        '
        Me.slSections.BackColor = System.Drawing.SystemColors.ControlDark
        Me.slSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.slSections.Location = New System.Drawing.Point(3, 3)
        Me.slSections.Name = "slSections"
        Me.slSections.Padding = New System.Windows.Forms.Padding(1)
        Me.slSections.Size = New System.Drawing.Size(277, 658)
        Me.slSections.SmartListView = Me.slvItemState
        Me.slSections.TabIndex = 1
        Me.slSections.Text = "Sections"
        '
        'pnlNarrativeEditor
        '
        Me.TableLayoutPanel_LibraryEditor.SetColumnSpan(Me.pnlNarrativeEditor, 2)
        Me.pnlNarrativeEditor.Controls.Add(Me.btnSave)
        Me.pnlNarrativeEditor.Controls.Add(Me.btnCancel)
        Me.pnlNarrativeEditor.Controls.Add(Me.MainNarrativeEditor)
        Me.pnlNarrativeEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNarrativeEditor.Location = New System.Drawing.Point(283, 381)
        Me.pnlNarrativeEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlNarrativeEditor.Name = "pnlNarrativeEditor"
        Me.pnlNarrativeEditor.Size = New System.Drawing.Size(566, 314)
        Me.pnlNarrativeEditor.TabIndex = 10
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.CausesValidation = False
        Me.btnSave.Location = New System.Drawing.Point(394, 286)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Location = New System.Drawing.Point(480, 286)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'MainNarrativeEditor
        '
        Me.MainNarrativeEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainNarrativeEditor.Location = New System.Drawing.Point(0, 0)
        Me.MainNarrativeEditor.LockDetails = False
        Me.MainNarrativeEditor.LockReferenceNotes = False
        Me.MainNarrativeEditor.Name = "MainNarrativeEditor"
        Me.MainNarrativeEditor.Padding = New System.Windows.Forms.Padding(1)
        Me.MainNarrativeEditor.Size = New System.Drawing.Size(566, 314)
        Me.MainNarrativeEditor.TabIndex = 7
        Me.MainNarrativeEditor.Text = "Narrative Details"
        '
        'TabControl_InspectionEditor
        '
        Me.TabControl_InspectionEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl_InspectionEditor.Controls.Add(Me.TabPage_InspectionEditor)
        Me.TabControl_InspectionEditor.Controls.Add(Me.TabPage_Forms)
        Me.TabControl_InspectionEditor.Controls.Add(Me.TabPage_Contracts)
        Me.TabControl_InspectionEditor.Controls.Add(Me.TabPage_Letters)
        Me.TabControl_InspectionEditor.Controls.Add(Me.TabPage_Notes)
        Me.TabControl_InspectionEditor.Location = New System.Drawing.Point(5, 85)
        Me.TabControl_InspectionEditor.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl_InspectionEditor.Name = "TabControl_InspectionEditor"
        Me.TabControl_InspectionEditor.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl_InspectionEditor.SelectedIndex = 0
        Me.TabControl_InspectionEditor.Size = New System.Drawing.Size(1146, 727)
        Me.TabControl_InspectionEditor.TabIndex = 0
        '
        'TabPage_InspectionEditor
        '
        Me.TabPage_InspectionEditor.Controls.Add(Me.TableLayoutPanel_LibraryEditor)
        Me.TabPage_InspectionEditor.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_InspectionEditor.Name = "TabPage_InspectionEditor"
        Me.TabPage_InspectionEditor.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_InspectionEditor.Size = New System.Drawing.Size(1138, 701)
        Me.TabPage_InspectionEditor.TabIndex = 0
        Me.TabPage_InspectionEditor.Text = "Narratives"
        Me.TabPage_InspectionEditor.UseVisualStyleBackColor = True
        '
        'TabPage_Forms
        '
        Me.TabPage_Forms.Controls.Add(Me.dcmForms)
        Me.TabPage_Forms.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Forms.Name = "TabPage_Forms"
        Me.TabPage_Forms.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Forms.Size = New System.Drawing.Size(1138, 701)
        Me.TabPage_Forms.TabIndex = 1
        Me.TabPage_Forms.Text = "Forms"
        Me.TabPage_Forms.UseVisualStyleBackColor = True
        '
        'dcmForms
        '
        Me.dcmForms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dcmForms.Items = Nothing
        Me.dcmForms.ListHeading = "Forms"
        Me.dcmForms.Location = New System.Drawing.Point(3, 3)
        Me.dcmForms.Name = "dcmForms"
        Me.dcmForms.Size = New System.Drawing.Size(1132, 695)
        Me.dcmForms.TabIndex = 0
        '
        'TabPage_Contracts
        '
        Me.TabPage_Contracts.Controls.Add(Me.dcmContracts)
        Me.TabPage_Contracts.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Contracts.Name = "TabPage_Contracts"
        Me.TabPage_Contracts.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Contracts.Size = New System.Drawing.Size(1138, 701)
        Me.TabPage_Contracts.TabIndex = 2
        Me.TabPage_Contracts.Text = "Contracts"
        Me.TabPage_Contracts.UseVisualStyleBackColor = True
        '
        'dcmContracts
        '
        Me.dcmContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dcmContracts.Items = Nothing
        Me.dcmContracts.ListHeading = "Contracts"
        Me.dcmContracts.Location = New System.Drawing.Point(3, 3)
        Me.dcmContracts.Name = "dcmContracts"
        Me.dcmContracts.Size = New System.Drawing.Size(1132, 695)
        Me.dcmContracts.TabIndex = 0
        '
        'TabPage_Letters
        '
        Me.TabPage_Letters.Controls.Add(Me.dcmLetters)
        Me.TabPage_Letters.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Letters.Name = "TabPage_Letters"
        Me.TabPage_Letters.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Letters.Size = New System.Drawing.Size(1138, 701)
        Me.TabPage_Letters.TabIndex = 3
        Me.TabPage_Letters.Text = "Letters"
        Me.TabPage_Letters.UseVisualStyleBackColor = True
        '
        'dcmLetters
        '
        Me.dcmLetters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dcmLetters.Items = Nothing
        Me.dcmLetters.ListHeading = "Letters"
        Me.dcmLetters.Location = New System.Drawing.Point(3, 3)
        Me.dcmLetters.Name = "dcmLetters"
        Me.dcmLetters.Size = New System.Drawing.Size(1132, 695)
        Me.dcmLetters.TabIndex = 0
        '
        'TabPage_Notes
        '
        Me.TabPage_Notes.Controls.Add(Me.GroupBox1)
        Me.TabPage_Notes.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Notes.Name = "TabPage_Notes"
        Me.TabPage_Notes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Notes.Size = New System.Drawing.Size(1138, 701)
        Me.TabPage_Notes.TabIndex = 4
        Me.TabPage_Notes.Text = "Notes"
        Me.TabPage_Notes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ebNotes)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(12, 6, 12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(1132, 695)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inspection Notes"
        '
        'ebNotes
        '
        Me.ebNotes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebNotes.DynamicMenuGroup = Nothing
        Me.ebNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ebNotes.ForeColor = System.Drawing.Color.Black
        Me.ebNotes.Location = New System.Drawing.Point(12, 19)
        Me.ebNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.ebNotes.Name = "ebNotes"
        Me.ebNotes.Padding = New System.Windows.Forms.Padding(1)
        Me.ebNotes.ShowHeader = False
        Me.ebNotes.Size = New System.Drawing.Size(1108, 664)
        Me.ebNotes.TabIndex = 0
        Me.ebNotes.Text = "EditBox1"
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.mnuOnline, Me.HelpStripMenuItem})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.Size = New System.Drawing.Size(1156, 24)
        Me.MainMenuStrip.TabIndex = 2
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'FileStripMenuItem
        '
        Me.FileStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenuItem, Me.PrintSummaryMenuItem, Me.PrintInvoiceMenuItem, Me.ToolStripMenuItem4, Me.CloseInspectionMenuItem, Me.ToolStripMenuItem5, Me.ExitAppMenuItem})
        Me.FileStripMenuItem.Name = "FileStripMenuItem"
        Me.FileStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileStripMenuItem.Text = "File"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.PrintMenuItem.Text = "Print..."
        '
        'PrintSummaryMenuItem
        '
        Me.PrintSummaryMenuItem.Name = "PrintSummaryMenuItem"
        Me.PrintSummaryMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.PrintSummaryMenuItem.Text = "Print Summary..."
        '
        'PrintInvoiceMenuItem
        '
        Me.PrintInvoiceMenuItem.Name = "PrintInvoiceMenuItem"
        Me.PrintInvoiceMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.PrintInvoiceMenuItem.Text = "Print Invoice..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(212, 6)
        '
        'CloseInspectionMenuItem
        '
        Me.CloseInspectionMenuItem.Name = "CloseInspectionMenuItem"
        Me.CloseInspectionMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.CloseInspectionMenuItem.Text = "Close Inspection"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(212, 6)
        '
        'ExitAppMenuItem
        '
        Me.ExitAppMenuItem.Name = "ExitAppMenuItem"
        Me.ExitAppMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ExitAppMenuItem.Text = "Exit DorraNex Residential"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralInfoMenuItem, Me.mnuEditInvoice, Me.ToolStripMenuItem1, Me.mnuEditCompany})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'GeneralInfoMenuItem
        '
        Me.GeneralInfoMenuItem.Name = "GeneralInfoMenuItem"
        Me.GeneralInfoMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.GeneralInfoMenuItem.Text = "General Information..."
        '
        'mnuEditInvoice
        '
        Me.mnuEditInvoice.Name = "mnuEditInvoice"
        Me.mnuEditInvoice.Size = New System.Drawing.Size(201, 22)
        Me.mnuEditInvoice.Text = "Invoice Details..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(198, 6)
        '
        'mnuEditCompany
        '
        Me.mnuEditCompany.Name = "mnuEditCompany"
        Me.mnuEditCompany.Size = New System.Drawing.Size(201, 22)
        Me.mnuEditCompany.Text = "Company Information..."
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectedNarrativesMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'SelectedNarrativesMenuItem
        '
        Me.SelectedNarrativesMenuItem.Name = "SelectedNarrativesMenuItem"
        Me.SelectedNarrativesMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SelectedNarrativesMenuItem.Text = "Selected Narratives"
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
        'HelpStripMenuItem
        '
        Me.HelpStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEmailTechSupport, Me.ToolStripMenuItem2, Me.AboutMenuItem})
        Me.HelpStripMenuItem.Name = "HelpStripMenuItem"
        Me.HelpStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpStripMenuItem.Text = "Help"
        '
        'mnuEmailTechSupport
        '
        Me.mnuEmailTechSupport.Name = "mnuEmailTechSupport"
        Me.mnuEmailTechSupport.Size = New System.Drawing.Size(239, 22)
        Me.mnuEmailTechSupport.Text = "Send an Email Technical Support"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(236, 6)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.AboutMenuItem.Text = "About DorraNex Residential"
        '
        'MainLinkBanner
        '
        Me.MainLinkBanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.MainLinkBanner.BannerImage = CType(resources.GetObject("MainLinkBanner.BannerImage"), System.Drawing.Image)
        Me.MainLinkBanner.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainLinkBanner.Location = New System.Drawing.Point(0, 24)
        Me.MainLinkBanner.Margin = New System.Windows.Forms.Padding(0)
        Me.MainLinkBanner.Name = "MainLinkBanner"
        Me.MainLinkBanner.Size = New System.Drawing.Size(1156, 56)
        Me.MainLinkBanner.TabIndex = 1
        Me.MainLinkBanner.Text = "Editing '{0}'"
        '
        'InspectionEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.TabControl_InspectionEditor)
        Me.Controls.Add(Me.MainLinkBanner)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "InspectionEditor"
        Me.Size = New System.Drawing.Size(1156, 817)
        Me.Text = "Inspection Report Writer"
        Me.TableLayoutPanel_LibraryEditor.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlNarrativeEditor.ResumeLayout(False)
        Me.TabControl_InspectionEditor.ResumeLayout(False)
        Me.TabPage_InspectionEditor.ResumeLayout(False)
        Me.TabPage_Forms.ResumeLayout(False)
        Me.TabPage_Contracts.ResumeLayout(False)
        Me.TabPage_Letters.ResumeLayout(False)
        Me.TabPage_Notes.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel_LibraryEditor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents slNarratives As DorraNex.Common.Controls.SmartList
    Friend WithEvents slComponents As DorraNex.Common.Controls.SmartList
    Friend WithEvents slCategories As DorraNex.Common.Controls.SmartList
    Friend WithEvents slSections As DorraNex.Common.Controls.SmartList
    Friend WithEvents TabControl_InspectionEditor As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_InspectionEditor As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Forms As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Contracts As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Letters As System.Windows.Forms.TabPage
    Friend WithEvents MainNarrativeEditor As DorraNex.Common.Controls.NarrativeEditor
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MainLinkBanner As DorraNex.Common.Controls.CloseButtonBanner
    Friend WithEvents slThumbnails As DorraNex.Common.Controls.SmartList
    Friend WithEvents dcmForms As DorraNex.Common.Controls.DocumentCollectionManager
    Friend WithEvents dcmContracts As DorraNex.Common.Controls.DocumentCollectionManager
    Friend WithEvents dcmLetters As DorraNex.Common.Controls.DocumentCollectionManager
    Friend WithEvents btnShowSelectedNarratives As System.Windows.Forms.Button
    Friend WithEvents slvThumbnails As DorraNex.Common.Controls.ThumbnailsSmartListView
    Friend WithEvents slvNarratives As DorraNex.Common.Controls.NarrativesSmartListView
    Friend WithEvents CoverPicturePreview As DorraNex.Common.Controls.CoverPicturePreview
    Friend WithEvents FileStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseInspectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitAppMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents slvItemState As DorraNex.Common.Controls.ItemStateSmartListView
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralInfoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedNarrativesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlNarrativeEditor As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOnline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTechSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGoToMeeting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditCompany As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage_Notes As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ebNotes As DorraNex.Common.Controls.EditBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEmailTechSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintInvoiceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSummaryMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
