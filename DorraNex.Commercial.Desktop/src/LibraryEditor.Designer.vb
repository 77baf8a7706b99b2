Partial Public Class LibraryEditor
    Inherits DorraNex.Panels.CloseButtonBannerPanelBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents slDivisions As DorraNex.Common.Controls.SmartList
    Friend WithEvents slSections As DorraNex.Common.Controls.SmartList
    Friend WithEvents slCategories As DorraNex.Common.Controls.SmartList
    Friend WithEvents slComponents As DorraNex.Common.Controls.SmartList
    Friend WithEvents slNarratives As DorraNex.Common.Controls.SmartList
    Friend WithEvents Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents tabsetMain As System.Windows.Forms.TabControl
    Friend WithEvents tabNarratives As System.Windows.Forms.TabPage
    Friend WithEvents tabForms As System.Windows.Forms.TabPage
    Friend WithEvents tabContracts As System.Windows.Forms.TabPage
    Friend WithEvents C1Sizer2 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents AlsazoPanel4 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents slLibraries As DorraNex.Common.Controls.SmartList
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents AlsazoPanel5 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents neMain As DorraNex.Commercial.Controls.NarrativeEditor
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents rtieForms As DorraNex.Common.Controls.RichTextItemsManager
    Friend WithEvents rtieContracts As DorraNex.Common.Controls.RichTextItemsManager
    Friend WithEvents aplNarrativePictures As DorraNex.Commercial.Controls.AnnotatedPictureList
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabScope As System.Windows.Forms.TabPage
    Friend WithEvents tabExecutiveSummary As System.Windows.Forms.TabPage
    Friend WithEvents tabConclusion As System.Windows.Forms.TabPage
    Friend WithEvents rteScope As DorraNex.Common.Controls.RichTextEditor
    Friend WithEvents rteExecutiveSummary As DorraNex.Common.Controls.RichTextEditor
    Friend WithEvents rteConclusion As DorraNex.Common.Controls.RichTextEditor
    Friend WithEvents ertbLibraryNotes As BriroZo.Controls.EnhancedRichTextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.slDivisions = New DorraNex.Common.Controls.SmartList
        Me.slSections = New DorraNex.Common.Controls.SmartList
        Me.slCategories = New DorraNex.Common.Controls.SmartList
        Me.slComponents = New DorraNex.Common.Controls.SmartList
        Me.slNarratives = New DorraNex.Common.Controls.SmartList
        Me.Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.neMain = New DorraNex.Commercial.Controls.NarrativeEditor
        Me.aplNarrativePictures = New DorraNex.Commercial.Controls.AnnotatedPictureList
        Me.AlsazoPanel1 = New BriroZo.Controls.AlsazoPanel
        Me.tabsetMain = New System.Windows.Forms.TabControl
        Me.tabNarratives = New System.Windows.Forms.TabPage
        Me.tabScope = New System.Windows.Forms.TabPage
        Me.rteScope = New DorraNex.Common.Controls.RichTextEditor
        Me.tabExecutiveSummary = New System.Windows.Forms.TabPage
        Me.rteExecutiveSummary = New DorraNex.Common.Controls.RichTextEditor
        Me.tabForms = New System.Windows.Forms.TabPage
        Me.rtieForms = New DorraNex.Common.Controls.RichTextItemsManager
        Me.tabContracts = New System.Windows.Forms.TabPage
        Me.rtieContracts = New DorraNex.Common.Controls.RichTextItemsManager
        Me.tabConclusion = New System.Windows.Forms.TabPage
        Me.rteConclusion = New DorraNex.Common.Controls.RichTextEditor
        Me.C1Sizer2 = New C1.Win.C1Sizer.C1Sizer
        Me.AlsazoPanel4 = New BriroZo.Controls.AlsazoPanel
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.ertbLibraryNotes = New BriroZo.Controls.EnhancedRichTextBox
        Me.slLibraries = New DorraNex.Common.Controls.SmartList
        Me.AlsazoPanel5 = New BriroZo.Controls.AlsazoPanel
        Me.btnRestore = New System.Windows.Forms.Button
        Me.btnBackup = New System.Windows.Forms.Button
        CType(Me.Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Sizer1.SuspendLayout()
        Me.AlsazoPanel1.SuspendLayout()
        Me.tabsetMain.SuspendLayout()
        Me.tabNarratives.SuspendLayout()
        Me.tabScope.SuspendLayout()
        Me.tabExecutiveSummary.SuspendLayout()
        Me.tabForms.SuspendLayout()
        Me.tabContracts.SuspendLayout()
        Me.tabConclusion.SuspendLayout()
        CType(Me.C1Sizer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer2.SuspendLayout()
        Me.AlsazoPanel4.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.AlsazoPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'slDivisions
        '
        Me.slDivisions.BackColor = System.Drawing.SystemColors.Control
        Me.slDivisions.EmptyDataMessage = ""
        Me.slDivisions.Location = New System.Drawing.Point(0, 0)
        Me.slDivisions.Name = "slDivisions"
        Me.slDivisions.NotInitializedMessage = ""
        Me.slDivisions.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.NotAllowed
        Me.slDivisions.SelectedDataRowIndex = -1
        Me.slDivisions.SelectedItem = Nothing
        Me.slDivisions.ShowColHeaders = False
        Me.slDivisions.Size = New System.Drawing.Size(182, 196)
        Me.slDivisions.SpringColName = Nothing
        Me.slDivisions.TabIndex = 5
        Me.slDivisions.Text = "Divisions:"
        '
        'slSections
        '
        Me.slSections.BackColor = System.Drawing.SystemColors.Control
        Me.slSections.EmptyDataMessage = ""
        Me.slSections.Location = New System.Drawing.Point(190, 0)
        Me.slSections.Name = "slSections"
        Me.slSections.NotInitializedMessage = ""
        Me.slSections.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.NotAllowed
        Me.slSections.SelectedDataRowIndex = -1
        Me.slSections.SelectedItem = Nothing
        Me.slSections.ShowColHeaders = False
        Me.slSections.Size = New System.Drawing.Size(177, 196)
        Me.slSections.SpringColName = Nothing
        Me.slSections.TabIndex = 6
        Me.slSections.Text = "Sections:"
        '
        'slCategories
        '
        Me.slCategories.BackColor = System.Drawing.SystemColors.Control
        Me.slCategories.EmptyDataMessage = ""
        Me.slCategories.Location = New System.Drawing.Point(375, 0)
        Me.slCategories.Name = "slCategories"
        Me.slCategories.NotInitializedMessage = ""
        Me.slCategories.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.NotAllowed
        Me.slCategories.SelectedDataRowIndex = -1
        Me.slCategories.SelectedItem = Nothing
        Me.slCategories.ShowColHeaders = False
        Me.slCategories.Size = New System.Drawing.Size(181, 196)
        Me.slCategories.SpringColName = Nothing
        Me.slCategories.TabIndex = 7
        Me.slCategories.Text = "Categories:"
        '
        'slComponents
        '
        Me.slComponents.BackColor = System.Drawing.SystemColors.Control
        Me.slComponents.EmptyDataMessage = ""
        Me.slComponents.Location = New System.Drawing.Point(564, 0)
        Me.slComponents.Name = "slComponents"
        Me.slComponents.NotInitializedMessage = ""
        Me.slComponents.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.NotAllowed
        Me.slComponents.SelectedDataRowIndex = -1
        Me.slComponents.SelectedItem = Nothing
        Me.slComponents.ShowColHeaders = False
        Me.slComponents.Size = New System.Drawing.Size(182, 196)
        Me.slComponents.SpringColName = Nothing
        Me.slComponents.TabIndex = 8
        Me.slComponents.Text = "Components:"
        '
        'slNarratives
        '
        Me.slNarratives.BackColor = System.Drawing.SystemColors.Control
        Me.slNarratives.EmptyDataMessage = ""
        Me.slNarratives.ExtendLastCol = False
        Me.slNarratives.Location = New System.Drawing.Point(0, 204)
        Me.slNarratives.Name = "slNarratives"
        Me.slNarratives.NotInitializedMessage = ""
        Me.slNarratives.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.NotAllowed
        Me.slNarratives.SelectedDataRowIndex = -1
        Me.slNarratives.SelectedItem = Nothing
        Me.slNarratives.ShowColHeaders = True
        Me.slNarratives.Size = New System.Drawing.Size(556, 193)
        Me.slNarratives.SpringColName = Nothing
        Me.slNarratives.TabIndex = 9
        Me.slNarratives.Text = "Available Narratives:"
        '
        'Sizer1
        '
        Me.Sizer1.BorderWidth = 0
        Me.Sizer1.Controls.Add(Me.neMain)
        Me.Sizer1.Controls.Add(Me.slDivisions)
        Me.Sizer1.Controls.Add(Me.slSections)
        Me.Sizer1.Controls.Add(Me.slCategories)
        Me.Sizer1.Controls.Add(Me.slComponents)
        Me.Sizer1.Controls.Add(Me.slNarratives)
        Me.Sizer1.Controls.Add(Me.aplNarrativePictures)
        Me.Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sizer1.GridDefinition = "32.7212020033389:True:False;32.220367278798:True:False;32.3873121869783:False:Fal" & _
        "se;" & vbTab & "24.3967828418231:False:False;23.7265415549598:False:False;24.2627345844504:Fal" & _
        "se:False;24.3967828418231:False:False;"
        Me.Sizer1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Sizer1.Location = New System.Drawing.Point(16, 16)
        Me.Sizer1.Name = "Sizer1"
        Me.Sizer1.Size = New System.Drawing.Size(746, 599)
        Me.Sizer1.SplitterWidth = 8
        Me.Sizer1.TabIndex = 10
        Me.Sizer1.TabStop = False
        '
        'neMain
        '
        Me.neMain.LibraryMode = True
        Me.neMain.Location = New System.Drawing.Point(0, 405)
        Me.neMain.Name = "neMain"
        Me.neMain.Size = New System.Drawing.Size(556, 194)
        Me.neMain.TabIndex = 10
        '
        'aplNarrativePictures
        '
        Me.aplNarrativePictures.AllowExpand = True
        Me.aplNarrativePictures.AllowMoveCopy = False
        Me.aplNarrativePictures.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.aplNarrativePictures.Location = New System.Drawing.Point(564, 204)
        Me.aplNarrativePictures.Name = "aplNarrativePictures"
        Me.aplNarrativePictures.Size = New System.Drawing.Size(182, 395)
        Me.aplNarrativePictures.TabIndex = 1
        Me.aplNarrativePictures.Text = "Narrative Pictures:"
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Controls.Add(Me.Sizer1)
        Me.AlsazoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AlsazoPanel1.DockPadding.All = 16
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Inset
        Me.AlsazoPanel1.Location = New System.Drawing.Point(0, 2)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Raised
        Me.AlsazoPanel1.Size = New System.Drawing.Size(778, 631)
        Me.AlsazoPanel1.TabIndex = 11
        '
        'tabsetMain
        '
        Me.tabsetMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabsetMain.Controls.Add(Me.tabNarratives)
        Me.tabsetMain.Controls.Add(Me.tabScope)
        Me.tabsetMain.Controls.Add(Me.tabExecutiveSummary)
        Me.tabsetMain.Controls.Add(Me.tabForms)
        Me.tabsetMain.Controls.Add(Me.tabContracts)
        Me.tabsetMain.Controls.Add(Me.tabConclusion)
        Me.tabsetMain.Location = New System.Drawing.Point(199, 0)
        Me.tabsetMain.Name = "tabsetMain"
        Me.tabsetMain.SelectedIndex = 0
        Me.tabsetMain.Size = New System.Drawing.Size(786, 659)
        Me.tabsetMain.TabIndex = 12
        '
        'tabNarratives
        '
        Me.tabNarratives.Controls.Add(Me.AlsazoPanel1)
        Me.tabNarratives.DockPadding.Top = 2
        Me.tabNarratives.Location = New System.Drawing.Point(4, 22)
        Me.tabNarratives.Name = "tabNarratives"
        Me.tabNarratives.Size = New System.Drawing.Size(778, 633)
        Me.tabNarratives.TabIndex = 0
        Me.tabNarratives.Text = "Narratives"
        '
        'tabScope
        '
        Me.tabScope.Controls.Add(Me.rteScope)
        Me.tabScope.Location = New System.Drawing.Point(4, 22)
        Me.tabScope.Name = "tabScope"
        Me.tabScope.Size = New System.Drawing.Size(778, 633)
        Me.tabScope.TabIndex = 3
        Me.tabScope.Text = "Scope"
        '
        'rteScope
        '
        Me.rteScope.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rteScope.DockPadding.All = 4
        Me.rteScope.Location = New System.Drawing.Point(0, 0)
        Me.rteScope.Name = "rteScope"
        Me.rteScope.Size = New System.Drawing.Size(778, 633)
        Me.rteScope.TabIndex = 0
        Me.rteScope.Text = "Scope"
        '
        'tabExecutiveSummary
        '
        Me.tabExecutiveSummary.Controls.Add(Me.rteExecutiveSummary)
        Me.tabExecutiveSummary.Location = New System.Drawing.Point(4, 22)
        Me.tabExecutiveSummary.Name = "tabExecutiveSummary"
        Me.tabExecutiveSummary.Size = New System.Drawing.Size(778, 633)
        Me.tabExecutiveSummary.TabIndex = 4
        Me.tabExecutiveSummary.Text = "Executive Summary"
        '
        'rteExecutiveSummary
        '
        Me.rteExecutiveSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rteExecutiveSummary.DockPadding.All = 4
        Me.rteExecutiveSummary.Location = New System.Drawing.Point(0, 0)
        Me.rteExecutiveSummary.Name = "rteExecutiveSummary"
        Me.rteExecutiveSummary.Size = New System.Drawing.Size(778, 633)
        Me.rteExecutiveSummary.TabIndex = 0
        Me.rteExecutiveSummary.Text = "Executive Summary"
        '
        'tabForms
        '
        Me.tabForms.Controls.Add(Me.rtieForms)
        Me.tabForms.Location = New System.Drawing.Point(4, 22)
        Me.tabForms.Name = "tabForms"
        Me.tabForms.Size = New System.Drawing.Size(778, 633)
        Me.tabForms.TabIndex = 1
        Me.tabForms.Text = "User Forms"
        '
        'rtieForms
        '
        Me.rtieForms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtieForms.Items = Nothing
        Me.rtieForms.Location = New System.Drawing.Point(0, 0)
        Me.rtieForms.Name = "rtieForms"
        Me.rtieForms.Size = New System.Drawing.Size(778, 633)
        Me.rtieForms.TabIndex = 0
        '
        'tabContracts
        '
        Me.tabContracts.Controls.Add(Me.rtieContracts)
        Me.tabContracts.Location = New System.Drawing.Point(4, 22)
        Me.tabContracts.Name = "tabContracts"
        Me.tabContracts.Size = New System.Drawing.Size(778, 633)
        Me.tabContracts.TabIndex = 2
        Me.tabContracts.Text = "Contracts"
        '
        'rtieContracts
        '
        Me.rtieContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtieContracts.Items = Nothing
        Me.rtieContracts.Location = New System.Drawing.Point(0, 0)
        Me.rtieContracts.Name = "rtieContracts"
        Me.rtieContracts.Size = New System.Drawing.Size(778, 633)
        Me.rtieContracts.TabIndex = 0
        '
        'tabConclusion
        '
        Me.tabConclusion.Controls.Add(Me.rteConclusion)
        Me.tabConclusion.Location = New System.Drawing.Point(4, 22)
        Me.tabConclusion.Name = "tabConclusion"
        Me.tabConclusion.Size = New System.Drawing.Size(778, 633)
        Me.tabConclusion.TabIndex = 5
        Me.tabConclusion.Text = "Conclusion"
        '
        'rteConclusion
        '
        Me.rteConclusion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rteConclusion.DockPadding.All = 4
        Me.rteConclusion.Location = New System.Drawing.Point(0, 0)
        Me.rteConclusion.Name = "rteConclusion"
        Me.rteConclusion.Size = New System.Drawing.Size(778, 633)
        Me.rteConclusion.TabIndex = 0
        Me.rteConclusion.Text = "Conclusion"
        '
        'C1Sizer2
        '
        Me.C1Sizer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1Sizer2.BorderWidth = 0
        Me.C1Sizer2.Controls.Add(Me.AlsazoPanel4)
        Me.C1Sizer2.Controls.Add(Me.AlsazoPanel5)
        Me.C1Sizer2.Controls.Add(Me.tabsetMain)
        Me.C1Sizer2.GridDefinition = "13.50531107739:False:True;85.8877086494689:False:False;" & vbTab & "19.7969543147208:True:False" & _
        ";79.7969543147208:False:False;"
        Me.C1Sizer2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.C1Sizer2.Location = New System.Drawing.Point(6, 68)
        Me.C1Sizer2.Name = "C1Sizer2"
        Me.C1Sizer2.Size = New System.Drawing.Size(985, 659)
        Me.C1Sizer2.TabIndex = 14
        Me.C1Sizer2.TabStop = False
        '
        'AlsazoPanel4
        '
        Me.AlsazoPanel4.Controls.Add(Me.C1Sizer1)
        Me.AlsazoPanel4.DockPadding.All = 16
        Me.AlsazoPanel4.InnerBorderInsetSize = 8
        Me.AlsazoPanel4.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Inset
        Me.AlsazoPanel4.Location = New System.Drawing.Point(0, 93)
        Me.AlsazoPanel4.Name = "AlsazoPanel4"
        Me.AlsazoPanel4.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Raised
        Me.AlsazoPanel4.Size = New System.Drawing.Size(195, 566)
        Me.AlsazoPanel4.TabIndex = 2
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BorderWidth = 0
        Me.C1Sizer1.Controls.Add(Me.Panel1)
        Me.C1Sizer1.Controls.Add(Me.slLibraries)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "52.059925093633:True:False;47.1910112359551:False:True;" & vbTab & "100:False:False;"
        Me.C1Sizer1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.C1Sizer1.Location = New System.Drawing.Point(16, 16)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(163, 534)
        Me.C1Sizer1.TabIndex = 5
        Me.C1Sizer1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ertbLibraryNotes)
        Me.Panel1.Location = New System.Drawing.Point(0, 282)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(163, 252)
        Me.Panel1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Library Notes:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ertbLibraryNotes
        '
        Me.ertbLibraryNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ertbLibraryNotes.Location = New System.Drawing.Point(0, 26)
        Me.ertbLibraryNotes.Name = "ertbLibraryNotes"
        Me.ertbLibraryNotes.Size = New System.Drawing.Size(163, 227)
        Me.ertbLibraryNotes.TabIndex = 2
        Me.ertbLibraryNotes.Text = ""
        '
        'slLibraries
        '
        Me.slLibraries.AllowExpand = False
        Me.slLibraries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.slLibraries.BackColor = System.Drawing.SystemColors.Control
        Me.slLibraries.EmptyDataMessage = ""
        Me.slLibraries.Location = New System.Drawing.Point(0, 0)
        Me.slLibraries.Name = "slLibraries"
        Me.slLibraries.NotInitializedMessage = ""
        Me.slLibraries.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.NotAllowed
        Me.slLibraries.SelectedDataRowIndex = -1
        Me.slLibraries.SelectedItem = Nothing
        Me.slLibraries.ShowColHeaders = False
        Me.slLibraries.Size = New System.Drawing.Size(163, 278)
        Me.slLibraries.SpringColName = Nothing
        Me.slLibraries.TabIndex = 1
        Me.slLibraries.Text = "Libraries:"
        '
        'AlsazoPanel5
        '
        Me.AlsazoPanel5.Controls.Add(Me.btnRestore)
        Me.AlsazoPanel5.Controls.Add(Me.btnBackup)
        Me.AlsazoPanel5.DockPadding.All = 16
        Me.AlsazoPanel5.InnerBorderInsetSize = 8
        Me.AlsazoPanel5.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Inset
        Me.AlsazoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.AlsazoPanel5.Name = "AlsazoPanel5"
        Me.AlsazoPanel5.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.Raised
        Me.AlsazoPanel5.Size = New System.Drawing.Size(195, 89)
        Me.AlsazoPanel5.TabIndex = 4
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.Location = New System.Drawing.Point(16, 47)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(162, 24)
        Me.btnRestore.TabIndex = 1
        Me.btnRestore.Text = "Restore Library"
        '
        'btnBackup
        '
        Me.btnBackup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackup.Location = New System.Drawing.Point(16, 16)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(162, 24)
        Me.btnBackup.TabIndex = 0
        Me.btnBackup.Text = "Backup Library"
        '
        'LibraryEditor
        '
        Me.Controls.Add(Me.C1Sizer2)
        Me.Name = "LibraryEditor"
        Me.Size = New System.Drawing.Size(996, 732)
        Me.Text = "Library Editor"
        Me.Controls.SetChildIndex(Me.C1Sizer2, 0)
        CType(Me.Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Sizer1.ResumeLayout(False)
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.tabsetMain.ResumeLayout(False)
        Me.tabNarratives.ResumeLayout(False)
        Me.tabScope.ResumeLayout(False)
        Me.tabExecutiveSummary.ResumeLayout(False)
        Me.tabForms.ResumeLayout(False)
        Me.tabContracts.ResumeLayout(False)
        Me.tabConclusion.ResumeLayout(False)
        CType(Me.C1Sizer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer2.ResumeLayout(False)
        Me.AlsazoPanel4.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.AlsazoPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
