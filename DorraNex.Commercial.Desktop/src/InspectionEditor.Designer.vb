Partial Class InspectionEditor
    Inherits DorraNex.Panels.CloseButtonBannerPanelBase


    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents slDivisions As DorraNex.Common.Controls.SmartList
    Friend WithEvents slSections As DorraNex.Common.Controls.SmartList
    Friend WithEvents slCategories As DorraNex.Common.Controls.SmartList
    Friend WithEvents slComponents As DorraNex.Common.Controls.SmartList
    Friend WithEvents slNarratives As DorraNex.Common.Controls.SmartList
    Friend WithEvents Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents AlsazoPanel1 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents tabsetMain As System.Windows.Forms.TabControl
    Friend WithEvents tabNarratives As System.Windows.Forms.TabPage
    Friend WithEvents tabForms As System.Windows.Forms.TabPage
    Friend WithEvents tabContracts As System.Windows.Forms.TabPage
    Friend WithEvents C1Sizer2 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents AlsazoPanel4 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents AlsazoPanel5 As BriroZo.Controls.AlsazoPanel
    Friend WithEvents slBuildings As DorraNex.Common.Controls.SmartList
    Friend WithEvents slUnits As DorraNex.Common.Controls.SmartList
    Friend WithEvents btnEditGeneralInfo As System.Windows.Forms.Button
    Friend WithEvents neMain As DorraNex.Commercial.Controls.NarrativeEditor
    Friend WithEvents btnPrevPrint As System.Windows.Forms.Button
    Friend WithEvents nieContracts As DorraNex.Common.Controls.RichTextItemsManager
    Friend WithEvents aplNarrativePictures As DorraNex.Commercial.Controls.AnnotatedPictureList
    Friend WithEvents nieForms As DorraNex.Common.Controls.RichTextItemsManager
    Friend WithEvents C1Sizer3 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents tabScope As System.Windows.Forms.TabPage
    Friend WithEvents tabExecutiveSummary As System.Windows.Forms.TabPage
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents tabConclusion As System.Windows.Forms.TabPage
    Friend WithEvents rtneScope As DorraNex.Common.Controls.RichTextEditor
    Friend WithEvents rtneConclusion As DorraNex.Common.Controls.RichTextEditor
    Friend WithEvents rtneNotes As DorraNex.Common.Controls.RichTextEditor
    Friend WithEvents tabProbableCosts As System.Windows.Forms.TabPage
    Friend WithEvents ProbableCostsManager As DorraNex.Common.Controls.ProbableCostsManager
    Friend WithEvents rteExecutiveSummary As DorraNex.Common.Controls.RichTextEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.C1Sizer2 = New C1.Win.C1Sizer.C1Sizer
        Me.AlsazoPanel5 = New BriroZo.Controls.AlsazoPanel
        Me.btnEditGeneralInfo = New System.Windows.Forms.Button
        Me.btnPrevPrint = New System.Windows.Forms.Button
        Me.AlsazoPanel4 = New BriroZo.Controls.AlsazoPanel
        Me.C1Sizer3 = New C1.Win.C1Sizer.C1Sizer
        Me.slUnits = New DorraNex.Common.Controls.SmartList
        Me.slBuildings = New DorraNex.Common.Controls.SmartList
        Me.tabScope = New System.Windows.Forms.TabPage
        Me.rtneScope = New DorraNex.Common.Controls.RichTextEditor
        Me.tabExecutiveSummary = New System.Windows.Forms.TabPage
        Me.rteExecutiveSummary = New DorraNex.Common.Controls.RichTextEditor
        Me.tabProbableCosts = New System.Windows.Forms.TabPage
        Me.ProbableCostsManager = New DorraNex.Common.Controls.ProbableCostsManager
        Me.tabForms = New System.Windows.Forms.TabPage
        Me.nieForms = New DorraNex.Common.Controls.RichTextItemsManager
        Me.tabContracts = New System.Windows.Forms.TabPage
        Me.nieContracts = New DorraNex.Common.Controls.RichTextItemsManager
        Me.tabConclusion = New System.Windows.Forms.TabPage
        Me.rtneConclusion = New DorraNex.Common.Controls.RichTextEditor
        Me.tabNotes = New System.Windows.Forms.TabPage
        Me.rtneNotes = New DorraNex.Common.Controls.RichTextEditor
        CType(Me.Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Sizer1.SuspendLayout()
        Me.AlsazoPanel1.SuspendLayout()
        Me.tabsetMain.SuspendLayout()
        Me.tabNarratives.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        CType(Me.C1Sizer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer2.SuspendLayout()
        Me.AlsazoPanel5.SuspendLayout()
        Me.AlsazoPanel4.SuspendLayout()
        CType(Me.C1Sizer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer3.SuspendLayout()
        Me.tabScope.SuspendLayout()
        Me.tabExecutiveSummary.SuspendLayout()
        Me.tabProbableCosts.SuspendLayout()
        Me.tabForms.SuspendLayout()
        Me.tabContracts.SuspendLayout()
        Me.tabConclusion.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'slDivisions
        '
        Me.slDivisions.BackColor = System.Drawing.SystemColors.Control
        Me.slDivisions.EmptyDataMessage = ""
        Me.slDivisions.Location = New System.Drawing.Point(0, 0)
        Me.slDivisions.Name = "slDivisions"
        Me.slDivisions.NotInitializedMessage = ""
        Me.slDivisions.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.RowOrderMove
        Me.slDivisions.SelectedDataRowIndex = -1
        Me.slDivisions.SelectedItem = Nothing
        Me.slDivisions.ShowColHeaders = False
        Me.slDivisions.Size = New System.Drawing.Size(163, 184)
        Me.slDivisions.SpringColName = Nothing
        Me.slDivisions.TabIndex = 5
        Me.slDivisions.Text = "Divisions:"
        '
        'slSections
        '
        Me.slSections.BackColor = System.Drawing.SystemColors.Control
        Me.slSections.EmptyDataMessage = ""
        Me.slSections.Location = New System.Drawing.Point(171, 0)
        Me.slSections.Name = "slSections"
        Me.slSections.NotInitializedMessage = ""
        Me.slSections.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.RowOrderMove
        Me.slSections.SelectedDataRowIndex = -1
        Me.slSections.SelectedItem = Nothing
        Me.slSections.ShowColHeaders = False
        Me.slSections.Size = New System.Drawing.Size(160, 184)
        Me.slSections.SpringColName = Nothing
        Me.slSections.TabIndex = 6
        Me.slSections.Text = "Sections:"
        '
        'slCategories
        '
        Me.slCategories.BackColor = System.Drawing.SystemColors.Control
        Me.slCategories.EmptyDataMessage = ""
        Me.slCategories.Location = New System.Drawing.Point(339, 0)
        Me.slCategories.Name = "slCategories"
        Me.slCategories.NotInitializedMessage = ""
        Me.slCategories.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.RowOrderMove
        Me.slCategories.SelectedDataRowIndex = -1
        Me.slCategories.SelectedItem = Nothing
        Me.slCategories.ShowColHeaders = False
        Me.slCategories.Size = New System.Drawing.Size(161, 184)
        Me.slCategories.SpringColName = Nothing
        Me.slCategories.TabIndex = 7
        Me.slCategories.Text = "Categories:"
        '
        'slComponents
        '
        Me.slComponents.BackColor = System.Drawing.SystemColors.Control
        Me.slComponents.EmptyDataMessage = ""
        Me.slComponents.Location = New System.Drawing.Point(508, 0)
        Me.slComponents.Name = "slComponents"
        Me.slComponents.NotInitializedMessage = ""
        Me.slComponents.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.RowOrderMove
        Me.slComponents.SelectedDataRowIndex = -1
        Me.slComponents.SelectedItem = Nothing
        Me.slComponents.ShowColHeaders = False
        Me.slComponents.Size = New System.Drawing.Size(163, 184)
        Me.slComponents.SpringColName = Nothing
        Me.slComponents.TabIndex = 8
        Me.slComponents.Text = "Components:"
        '
        'slNarratives
        '
        Me.slNarratives.BackColor = System.Drawing.SystemColors.Control
        Me.slNarratives.EmptyDataMessage = ""
        Me.slNarratives.Location = New System.Drawing.Point(0, 192)
        Me.slNarratives.Name = "slNarratives"
        Me.slNarratives.NotInitializedMessage = ""
        Me.slNarratives.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.RowOrderMove
        Me.slNarratives.SelectedDataRowIndex = -1
        Me.slNarratives.SelectedItem = Nothing
        Me.slNarratives.ShowColHeaders = True
        Me.slNarratives.Size = New System.Drawing.Size(500, 182)
        Me.slNarratives.SpringColName = Nothing
        Me.slNarratives.TabIndex = 9
        Me.slNarratives.Text = "Available Narratives:"
        '
        'Sizer1
        '
        Me.Sizer1.AllowDrop = True
        Me.Sizer1.BorderWidth = 0
        Me.Sizer1.Controls.Add(Me.neMain)
        Me.Sizer1.Controls.Add(Me.slDivisions)
        Me.Sizer1.Controls.Add(Me.slSections)
        Me.Sizer1.Controls.Add(Me.slCategories)
        Me.Sizer1.Controls.Add(Me.slComponents)
        Me.Sizer1.Controls.Add(Me.slNarratives)
        Me.Sizer1.Controls.Add(Me.aplNarrativePictures)
        Me.Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sizer1.GridDefinition = "32.6241134751773:True:False;32.2695035460993:True:False;32.2695035460993:False:Fa" & _
            "lse;" & vbTab & "24.2921013412817:False:False;23.8450074515648:False:False;23.994038748137" & _
            "1:False:False;24.2921013412817:False:False;"
        Me.Sizer1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Sizer1.Location = New System.Drawing.Point(16, 16)
        Me.Sizer1.Name = "Sizer1"
        Me.Sizer1.Size = New System.Drawing.Size(671, 564)
        Me.Sizer1.SplitterWidth = 8
        Me.Sizer1.TabIndex = 10
        Me.Sizer1.TabStop = False
        '
        'neMain
        '
        Me.neMain.Location = New System.Drawing.Point(0, 382)
        Me.neMain.Name = "neMain"
        Me.neMain.Size = New System.Drawing.Size(500, 182)
        Me.neMain.TabIndex = 10
        '
        'aplNarrativePictures
        '
        Me.aplNarrativePictures.AllowExpand = True
        Me.aplNarrativePictures.AllowMoveCopy = False
        Me.aplNarrativePictures.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.aplNarrativePictures.Location = New System.Drawing.Point(508, 192)
        Me.aplNarrativePictures.Name = "aplNarrativePictures"
        Me.aplNarrativePictures.Size = New System.Drawing.Size(163, 372)
        Me.aplNarrativePictures.TabIndex = 1
        Me.aplNarrativePictures.Text = "Narrative Pictures:"
        '
        'AlsazoPanel1
        '
        Me.AlsazoPanel1.Controls.Add(Me.Sizer1)
        Me.AlsazoPanel1.DockPadding.All = 16
        Me.AlsazoPanel1.InnerBorderInsetSize = 8
        Me.AlsazoPanel1.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.EtchedIn
        Me.AlsazoPanel1.Location = New System.Drawing.Point(185, 4)
        Me.AlsazoPanel1.Name = "AlsazoPanel1"
        Me.AlsazoPanel1.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.EtchedOut
        Me.AlsazoPanel1.Size = New System.Drawing.Size(703, 596)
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
        Me.tabsetMain.Controls.Add(Me.tabProbableCosts)
        Me.tabsetMain.Controls.Add(Me.tabForms)
        Me.tabsetMain.Controls.Add(Me.tabContracts)
        Me.tabsetMain.Controls.Add(Me.tabConclusion)
        Me.tabsetMain.Controls.Add(Me.tabNotes)
        Me.tabsetMain.Location = New System.Drawing.Point(6, 68)
        Me.tabsetMain.Name = "tabsetMain"
        Me.tabsetMain.SelectedIndex = 0
        Me.tabsetMain.Size = New System.Drawing.Size(900, 632)
        Me.tabsetMain.TabIndex = 12
        '
        'tabNarratives
        '
        Me.tabNarratives.Controls.Add(Me.C1Sizer1)
        Me.tabNarratives.DockPadding.Top = 2
        Me.tabNarratives.Location = New System.Drawing.Point(4, 22)
        Me.tabNarratives.Name = "tabNarratives"
        Me.tabNarratives.Size = New System.Drawing.Size(892, 606)
        Me.tabNarratives.TabIndex = 0
        Me.tabNarratives.Text = "Narratives"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.AllowDrop = True
        Me.C1Sizer1.Controls.Add(Me.C1Sizer2)
        Me.C1Sizer1.Controls.Add(Me.AlsazoPanel1)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "98.6754966887417:False:False;" & vbTab & "19.8430493273543:True:False;48.4304932735426:False:Fa" & _
            "lse;29.932735426009:False:False;"
        Me.C1Sizer1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 2)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(892, 604)
        Me.C1Sizer1.TabIndex = 12
        Me.C1Sizer1.TabStop = False
        '
        'C1Sizer2
        '
        Me.C1Sizer2.AllowDrop = True
        Me.C1Sizer2.BorderWidth = 0
        Me.C1Sizer2.Controls.Add(Me.AlsazoPanel5)
        Me.C1Sizer2.Controls.Add(Me.AlsazoPanel4)
        Me.C1Sizer2.GridDefinition = "14.9328859060403:False:True;84.3959731543624:False:False;" & vbTab & "100:False:False;"
        Me.C1Sizer2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.C1Sizer2.Location = New System.Drawing.Point(4, 4)
        Me.C1Sizer2.Name = "C1Sizer2"
        Me.C1Sizer2.Size = New System.Drawing.Size(177, 596)
        Me.C1Sizer2.TabIndex = 14
        Me.C1Sizer2.TabStop = False
        '
        'AlsazoPanel5
        '
        Me.AlsazoPanel5.Controls.Add(Me.btnEditGeneralInfo)
        Me.AlsazoPanel5.Controls.Add(Me.btnPrevPrint)
        Me.AlsazoPanel5.DockPadding.All = 16
        Me.AlsazoPanel5.InnerBorderInsetSize = 8
        Me.AlsazoPanel5.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.EtchedIn
        Me.AlsazoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.AlsazoPanel5.Name = "AlsazoPanel5"
        Me.AlsazoPanel5.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.EtchedOut
        Me.AlsazoPanel5.Size = New System.Drawing.Size(177, 89)
        Me.AlsazoPanel5.TabIndex = 4
        '
        'btnEditGeneralInfo
        '
        Me.btnEditGeneralInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditGeneralInfo.Location = New System.Drawing.Point(16, 47)
        Me.btnEditGeneralInfo.Name = "btnEditGeneralInfo"
        Me.btnEditGeneralInfo.Size = New System.Drawing.Size(144, 24)
        Me.btnEditGeneralInfo.TabIndex = 1
        Me.btnEditGeneralInfo.Text = "Edit General Information"
        '
        'btnPrevPrint
        '
        Me.btnPrevPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevPrint.Location = New System.Drawing.Point(16, 16)
        Me.btnPrevPrint.Name = "btnPrevPrint"
        Me.btnPrevPrint.Size = New System.Drawing.Size(144, 24)
        Me.btnPrevPrint.TabIndex = 0
        Me.btnPrevPrint.Text = "PREVIEW / PRINT"
        '
        'AlsazoPanel4
        '
        Me.AlsazoPanel4.Controls.Add(Me.C1Sizer3)
        Me.AlsazoPanel4.DockPadding.All = 16
        Me.AlsazoPanel4.InnerBorderInsetSize = 8
        Me.AlsazoPanel4.InnerBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.EtchedIn
        Me.AlsazoPanel4.Location = New System.Drawing.Point(0, 93)
        Me.AlsazoPanel4.Name = "AlsazoPanel4"
        Me.AlsazoPanel4.OuterBorderStyle = BriroZo.Controls.AlsazoPanel.PanelBorderStyle.EtchedOut
        Me.AlsazoPanel4.Size = New System.Drawing.Size(177, 503)
        Me.AlsazoPanel4.TabIndex = 2
        '
        'C1Sizer3
        '
        Me.C1Sizer3.BorderWidth = 0
        Me.C1Sizer3.Controls.Add(Me.slUnits)
        Me.C1Sizer3.Controls.Add(Me.slBuildings)
        Me.C1Sizer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer3.GridDefinition = "49.2569002123142:True:False;49.4692144373673:False:False;" & vbTab & "100:False:False;"
        Me.C1Sizer3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.C1Sizer3.Location = New System.Drawing.Point(16, 16)
        Me.C1Sizer3.Name = "C1Sizer3"
        Me.C1Sizer3.Size = New System.Drawing.Size(145, 471)
        Me.C1Sizer3.SplitterWidth = 6
        Me.C1Sizer3.TabIndex = 4
        Me.C1Sizer3.TabStop = False
        '
        'slUnits
        '
        Me.slUnits.AllowExpand = False
        Me.slUnits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.slUnits.BackColor = System.Drawing.SystemColors.Control
        Me.slUnits.EmptyDataMessage = "You must create at least one unit/area for the selected building"
        Me.slUnits.Location = New System.Drawing.Point(0, 238)
        Me.slUnits.Name = "slUnits"
        Me.slUnits.NotInitializedMessage = ""
        Me.slUnits.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.RowOrderMove
        Me.slUnits.SelectedDataRowIndex = -1
        Me.slUnits.SelectedItem = Nothing
        Me.slUnits.ShowColHeaders = False
        Me.slUnits.Size = New System.Drawing.Size(145, 233)
        Me.slUnits.SpringColName = Nothing
        Me.slUnits.TabIndex = 3
        Me.slUnits.Text = "Units/Areas:"
        '
        'slBuildings
        '
        Me.slBuildings.AllowExpand = False
        Me.slBuildings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.slBuildings.BackColor = System.Drawing.SystemColors.Control
        Me.slBuildings.EmptyDataMessage = "You must create at least one building"
        Me.slBuildings.Location = New System.Drawing.Point(0, 0)
        Me.slBuildings.Name = "slBuildings"
        Me.slBuildings.NotInitializedMessage = ""
        Me.slBuildings.RowOrderMode = BriroZo.Controls.SmartGrid.RowOrderModeEnum.RowOrderMove
        Me.slBuildings.SelectedDataRowIndex = -1
        Me.slBuildings.SelectedItem = Nothing
        Me.slBuildings.ShowColHeaders = False
        Me.slBuildings.Size = New System.Drawing.Size(145, 232)
        Me.slBuildings.SpringColName = Nothing
        Me.slBuildings.TabIndex = 1
        Me.slBuildings.Text = "Buildings:"
        '
        'tabScope
        '
        Me.tabScope.Controls.Add(Me.rtneScope)
        Me.tabScope.Location = New System.Drawing.Point(4, 22)
        Me.tabScope.Name = "tabScope"
        Me.tabScope.Size = New System.Drawing.Size(892, 606)
        Me.tabScope.TabIndex = 3
        Me.tabScope.Text = "Scope"
        '
        'rtneScope
        '
        Me.rtneScope.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtneScope.DockPadding.All = 4
        Me.rtneScope.Location = New System.Drawing.Point(0, 0)
        Me.rtneScope.Name = "rtneScope"
        Me.rtneScope.Size = New System.Drawing.Size(892, 606)
        Me.rtneScope.TabIndex = 0
        Me.rtneScope.Text = "Scope"
        '
        'tabExecutiveSummary
        '
        Me.tabExecutiveSummary.Controls.Add(Me.rteExecutiveSummary)
        Me.tabExecutiveSummary.Location = New System.Drawing.Point(4, 22)
        Me.tabExecutiveSummary.Name = "tabExecutiveSummary"
        Me.tabExecutiveSummary.Size = New System.Drawing.Size(892, 606)
        Me.tabExecutiveSummary.TabIndex = 4
        Me.tabExecutiveSummary.Text = "Executive Summary"
        '
        'rteExecutiveSummary
        '
        Me.rteExecutiveSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rteExecutiveSummary.DockPadding.All = 4
        Me.rteExecutiveSummary.Location = New System.Drawing.Point(0, 0)
        Me.rteExecutiveSummary.Name = "rteExecutiveSummary"
        Me.rteExecutiveSummary.Size = New System.Drawing.Size(892, 606)
        Me.rteExecutiveSummary.TabIndex = 0
        Me.rteExecutiveSummary.Text = "Executive Summary"
        '
        'tabProbableCosts
        '
        Me.tabProbableCosts.Controls.Add(Me.ProbableCostsManager)
        Me.tabProbableCosts.Location = New System.Drawing.Point(4, 22)
        Me.tabProbableCosts.Name = "tabProbableCosts"
        Me.tabProbableCosts.Size = New System.Drawing.Size(892, 606)
        Me.tabProbableCosts.TabIndex = 7
        Me.tabProbableCosts.Text = "Probable Costs"
        '
        'ProbableCostsManager
        '
        Me.ProbableCostsManager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProbableCostsManager.DockPadding.All = 8
        Me.ProbableCostsManager.Location = New System.Drawing.Point(0, 0)
        Me.ProbableCostsManager.Name = "ProbableCostsManager"
        Me.ProbableCostsManager.Size = New System.Drawing.Size(892, 606)
        Me.ProbableCostsManager.TabIndex = 0
        '
        'tabForms
        '
        Me.tabForms.Controls.Add(Me.nieForms)
        Me.tabForms.Location = New System.Drawing.Point(4, 22)
        Me.tabForms.Name = "tabForms"
        Me.tabForms.Size = New System.Drawing.Size(892, 606)
        Me.tabForms.TabIndex = 1
        Me.tabForms.Text = "User Forms"
        '
        'nieForms
        '
        Me.nieForms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nieForms.Items = Nothing
        Me.nieForms.Location = New System.Drawing.Point(0, 0)
        Me.nieForms.Name = "nieForms"
        Me.nieForms.Size = New System.Drawing.Size(892, 606)
        Me.nieForms.TabIndex = 0
        '
        'tabContracts
        '
        Me.tabContracts.Controls.Add(Me.nieContracts)
        Me.tabContracts.Location = New System.Drawing.Point(4, 22)
        Me.tabContracts.Name = "tabContracts"
        Me.tabContracts.Size = New System.Drawing.Size(892, 606)
        Me.tabContracts.TabIndex = 2
        Me.tabContracts.Text = "Contracts"
        '
        'nieContracts
        '
        Me.nieContracts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nieContracts.Items = Nothing
        Me.nieContracts.Location = New System.Drawing.Point(0, 0)
        Me.nieContracts.Name = "nieContracts"
        Me.nieContracts.Size = New System.Drawing.Size(892, 606)
        Me.nieContracts.TabIndex = 0
        '
        'tabConclusion
        '
        Me.tabConclusion.Controls.Add(Me.rtneConclusion)
        Me.tabConclusion.Location = New System.Drawing.Point(4, 22)
        Me.tabConclusion.Name = "tabConclusion"
        Me.tabConclusion.Size = New System.Drawing.Size(892, 606)
        Me.tabConclusion.TabIndex = 6
        Me.tabConclusion.Text = "Conclusion"
        '
        'rtneConclusion
        '
        Me.rtneConclusion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtneConclusion.DockPadding.All = 4
        Me.rtneConclusion.Location = New System.Drawing.Point(0, 0)
        Me.rtneConclusion.Name = "rtneConclusion"
        Me.rtneConclusion.Size = New System.Drawing.Size(892, 606)
        Me.rtneConclusion.TabIndex = 0
        Me.rtneConclusion.Text = "Conclusion"
        '
        'tabNotes
        '
        Me.tabNotes.Controls.Add(Me.rtneNotes)
        Me.tabNotes.Location = New System.Drawing.Point(4, 22)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(892, 606)
        Me.tabNotes.TabIndex = 5
        Me.tabNotes.Text = "Inspection Notes"
        '
        'rtneNotes
        '
        Me.rtneNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtneNotes.DockPadding.All = 4
        Me.rtneNotes.Location = New System.Drawing.Point(0, 0)
        Me.rtneNotes.Name = "rtneNotes"
        Me.rtneNotes.Size = New System.Drawing.Size(892, 606)
        Me.rtneNotes.TabIndex = 0
        Me.rtneNotes.Text = "Notes"
        '
        'InspectionEditor
        '
        Me.Controls.Add(Me.tabsetMain)
        Me.Name = "InspectionEditor"
        Me.Size = New System.Drawing.Size(912, 705)
        Me.Text = "Edit [Inspection Name]"
        Me.Controls.SetChildIndex(Me.tabsetMain, 0)
        CType(Me.Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Sizer1.ResumeLayout(False)
        Me.AlsazoPanel1.ResumeLayout(False)
        Me.tabsetMain.ResumeLayout(False)
        Me.tabNarratives.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        CType(Me.C1Sizer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer2.ResumeLayout(False)
        Me.AlsazoPanel5.ResumeLayout(False)
        Me.AlsazoPanel4.ResumeLayout(False)
        CType(Me.C1Sizer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer3.ResumeLayout(False)
        Me.tabScope.ResumeLayout(False)
        Me.tabExecutiveSummary.ResumeLayout(False)
        Me.tabProbableCosts.ResumeLayout(False)
        Me.tabForms.ResumeLayout(False)
        Me.tabContracts.ResumeLayout(False)
        Me.tabConclusion.ResumeLayout(False)
        Me.tabNotes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
