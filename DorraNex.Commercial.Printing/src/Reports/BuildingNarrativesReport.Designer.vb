Option Strict On
Option Explicit On

Namespace Reports

Partial Class BuildingNarrativesReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Components Is Nothing) Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents ThisDetail As DataDynamics.ActiveReports.Detail
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents grpBuildingFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpDivision As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpDivisionFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbDivision As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpSection As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpSectionFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbSection As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpCategory As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpCategoryFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbCategory As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpComponent As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpComponentFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbComponent As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpNarrativeType As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpNarrativeTypeFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbNarrativeType As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpNarrative As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpBuildingUnit As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbBuildingUnit As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbNarrativeLineNumber As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblBuildingUnitBookmark As DataDynamics.ActiveReports.Label
    Private WithEvents lblDivisionBookmark As DataDynamics.ActiveReports.Label
    Private WithEvents lblSectionBookmark As DataDynamics.ActiveReports.Label
    Private WithEvents lblCategoryBookmark As DataDynamics.ActiveReports.Label
    Private WithEvents lblComponentBookmark As DataDynamics.ActiveReports.Label
    Private WithEvents srvNarrativePictures As DataDynamics.ActiveReports.SubReport
    Private WithEvents tbNoData As DataDynamics.ActiveReports.TextBox
    Private WithEvents NoDataHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents NoDataFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents rtbFullText As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents tbFigureSetRef As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpFigureSetRef As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents ThisDetail_RecordIndex As DataDynamics.ActiveReports.Label
    Private WithEvents grpFigureSetRef_RecordIndex As DataDynamics.ActiveReports.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BuildingNarrativesReport))
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.ThisDetail = New DataDynamics.ActiveReports.Detail
        Me.srvNarrativePictures = New DataDynamics.ActiveReports.SubReport
        Me.ThisDetail_RecordIndex = New DataDynamics.ActiveReports.Label
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.grpBuildingUnit = New DataDynamics.ActiveReports.GroupHeader
        Me.tbBuildingUnit = New DataDynamics.ActiveReports.TextBox
        Me.lblBuildingUnitBookmark = New DataDynamics.ActiveReports.Label
        Me.grpBuildingFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpDivision = New DataDynamics.ActiveReports.GroupHeader
        Me.tbDivision = New DataDynamics.ActiveReports.TextBox
        Me.lblDivisionBookmark = New DataDynamics.ActiveReports.Label
        Me.grpDivisionFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpSection = New DataDynamics.ActiveReports.GroupHeader
        Me.tbSection = New DataDynamics.ActiveReports.TextBox
        Me.lblSectionBookmark = New DataDynamics.ActiveReports.Label
        Me.grpSectionFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpCategory = New DataDynamics.ActiveReports.GroupHeader
        Me.tbCategory = New DataDynamics.ActiveReports.TextBox
        Me.lblCategoryBookmark = New DataDynamics.ActiveReports.Label
        Me.grpCategoryFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpComponent = New DataDynamics.ActiveReports.GroupHeader
        Me.tbComponent = New DataDynamics.ActiveReports.TextBox
        Me.lblComponentBookmark = New DataDynamics.ActiveReports.Label
        Me.grpComponentFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpNarrativeType = New DataDynamics.ActiveReports.GroupHeader
        Me.tbNarrativeType = New DataDynamics.ActiveReports.TextBox
        Me.grpNarrativeTypeFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpNarrative = New DataDynamics.ActiveReports.GroupHeader
        Me.tbNarrativeLineNumber = New DataDynamics.ActiveReports.TextBox
        Me.rtbFullText = New DataDynamics.ActiveReports.RichTextBox
        Me.grpFigureSetRef = New DataDynamics.ActiveReports.GroupFooter
        Me.tbFigureSetRef = New DataDynamics.ActiveReports.TextBox
        Me.NoDataHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbNoData = New DataDynamics.ActiveReports.TextBox
        Me.NoDataFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpFigureSetRef_RecordIndex = New DataDynamics.ActiveReports.Label
        CType(Me.ThisDetail_RecordIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBuildingUnitBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDivision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDivisionBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSectionBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategoryBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComponentBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbNarrativeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbNarrativeLineNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFigureSetRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpFigureSetRef_RecordIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ThisPageHeader
        '
        Me.ThisPageHeader.Height = 0.75!
        Me.ThisPageHeader.Name = "ThisPageHeader"
        '
        'ThisDetail
        '
        Me.ThisDetail.CanShrink = True
        Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvNarrativePictures, Me.ThisDetail_RecordIndex})
        Me.ThisDetail.Height = 0.4166667!
        Me.ThisDetail.KeepTogether = True
        Me.ThisDetail.Name = "ThisDetail"
        '
        'srvNarrativePictures
        '
        Me.srvNarrativePictures.CloseBorder = False
        Me.srvNarrativePictures.Location = CType(resources.GetObject("srvNarrativePictures.Location"), System.Drawing.PointF)
        Me.srvNarrativePictures.Name = "srvNarrativePictures"
        Me.srvNarrativePictures.Report = Nothing
        Me.srvNarrativePictures.ReportName = "SubReport1"
        Me.srvNarrativePictures.Size = CType(resources.GetObject("srvNarrativePictures.Size"), System.Drawing.SizeF)
        '
        'ThisDetail_RecordIndex
        '
        Me.ThisDetail_RecordIndex.DataField = "RecordIndex"
        Me.ThisDetail_RecordIndex.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThisDetail_RecordIndex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ThisDetail_RecordIndex.HyperLink = Nothing
        Me.ThisDetail_RecordIndex.Location = CType(resources.GetObject("ThisDetail_RecordIndex.Location"), System.Drawing.PointF)
        Me.ThisDetail_RecordIndex.Name = "ThisDetail_RecordIndex"
        Me.ThisDetail_RecordIndex.Size = CType(resources.GetObject("ThisDetail_RecordIndex.Size"), System.Drawing.SizeF)
        Me.ThisDetail_RecordIndex.Text = "[RecordIndex]"
        Me.ThisDetail_RecordIndex.Visible = False
        '
        'ThisPageFooter
        '
        Me.ThisPageFooter.Height = 0.75!
        Me.ThisPageFooter.Name = "ThisPageFooter"
        '
        'grpBuildingUnit
        '
        Me.grpBuildingUnit.CanShrink = True
        Me.grpBuildingUnit.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbBuildingUnit, Me.lblBuildingUnitBookmark})
        Me.grpBuildingUnit.DataField = "BuildingUnitHeading"
        Me.grpBuildingUnit.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpBuildingUnit.Height = 0.5416667!
        Me.grpBuildingUnit.Name = "grpBuildingUnit"
        Me.grpBuildingUnit.NewPage = DataDynamics.ActiveReports.NewPage.Before
        '
        'tbBuildingUnit
        '
        Me.tbBuildingUnit.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbBuildingUnit.CanShrink = True
        Me.tbBuildingUnit.DataField = "BuildingUnitHeading"
        Me.tbBuildingUnit.DistinctField = Nothing
        Me.tbBuildingUnit.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBuildingUnit.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbBuildingUnit.Location = CType(resources.GetObject("tbBuildingUnit.Location"), System.Drawing.PointF)
        Me.tbBuildingUnit.Name = "tbBuildingUnit"
        Me.tbBuildingUnit.OutputFormat = Nothing
        Me.tbBuildingUnit.Size = CType(resources.GetObject("tbBuildingUnit.Size"), System.Drawing.SizeF)
        Me.tbBuildingUnit.Text = "[tbBuildingUnit]"
        '
        'lblBuildingUnitBookmark
        '
        Me.lblBuildingUnitBookmark.DataField = "BuildingUnitBookmark"
        Me.lblBuildingUnitBookmark.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblBuildingUnitBookmark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBuildingUnitBookmark.HyperLink = Nothing
        Me.lblBuildingUnitBookmark.Location = CType(resources.GetObject("lblBuildingUnitBookmark.Location"), System.Drawing.PointF)
        Me.lblBuildingUnitBookmark.Name = "lblBuildingUnitBookmark"
        Me.lblBuildingUnitBookmark.Size = CType(resources.GetObject("lblBuildingUnitBookmark.Size"), System.Drawing.SizeF)
        Me.lblBuildingUnitBookmark.Text = "[Bookmark]"
        Me.lblBuildingUnitBookmark.Visible = False
        '
        'grpBuildingFooter
        '
        Me.grpBuildingFooter.Height = 0.0!
        Me.grpBuildingFooter.KeepTogether = True
        Me.grpBuildingFooter.Name = "grpBuildingFooter"
        Me.grpBuildingFooter.NewPage = DataDynamics.ActiveReports.NewPage.After
        Me.grpBuildingFooter.Visible = False
        '
        'grpDivision
        '
        Me.grpDivision.CanShrink = True
        Me.grpDivision.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbDivision, Me.lblDivisionBookmark})
        Me.grpDivision.DataField = "DivisionName"
        Me.grpDivision.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpDivision.Height = 0.4375!
        Me.grpDivision.Name = "grpDivision"
        '
        'tbDivision
        '
        Me.tbDivision.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbDivision.CanShrink = True
        Me.tbDivision.DataField = "DivisionName"
        Me.tbDivision.DistinctField = Nothing
        Me.tbDivision.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.tbDivision.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbDivision.Location = CType(resources.GetObject("tbDivision.Location"), System.Drawing.PointF)
        Me.tbDivision.Name = "tbDivision"
        Me.tbDivision.OutputFormat = Nothing
        Me.tbDivision.Size = CType(resources.GetObject("tbDivision.Size"), System.Drawing.SizeF)
        Me.tbDivision.Text = "[tbDivision]"
        '
        'lblDivisionBookmark
        '
        Me.lblDivisionBookmark.DataField = "DivisionBookmark"
        Me.lblDivisionBookmark.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblDivisionBookmark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDivisionBookmark.HyperLink = Nothing
        Me.lblDivisionBookmark.Location = CType(resources.GetObject("lblDivisionBookmark.Location"), System.Drawing.PointF)
        Me.lblDivisionBookmark.Name = "lblDivisionBookmark"
        Me.lblDivisionBookmark.Size = CType(resources.GetObject("lblDivisionBookmark.Size"), System.Drawing.SizeF)
        Me.lblDivisionBookmark.Text = "[Bookmark]"
        Me.lblDivisionBookmark.Visible = False
        '
        'grpDivisionFooter
        '
        Me.grpDivisionFooter.Height = 0.0!
        Me.grpDivisionFooter.KeepTogether = True
        Me.grpDivisionFooter.Name = "grpDivisionFooter"
        Me.grpDivisionFooter.Visible = False
        '
        'grpSection
        '
        Me.grpSection.CanShrink = True
        Me.grpSection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbSection, Me.lblSectionBookmark})
        Me.grpSection.DataField = "SectionName"
        Me.grpSection.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpSection.Height = 0.5729167!
        Me.grpSection.Name = "grpSection"
        '
        'tbSection
        '
        Me.tbSection.CanShrink = True
        Me.tbSection.DataField = "SectionName"
        Me.tbSection.DistinctField = Nothing
        Me.tbSection.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold)
        Me.tbSection.Location = CType(resources.GetObject("tbSection.Location"), System.Drawing.PointF)
        Me.tbSection.Name = "tbSection"
        Me.tbSection.OutputFormat = Nothing
        Me.tbSection.Size = CType(resources.GetObject("tbSection.Size"), System.Drawing.SizeF)
        Me.tbSection.Text = "[tbSection]"
        '
        'lblSectionBookmark
        '
        Me.lblSectionBookmark.DataField = "SectionBookmark"
        Me.lblSectionBookmark.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblSectionBookmark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSectionBookmark.HyperLink = Nothing
        Me.lblSectionBookmark.Location = CType(resources.GetObject("lblSectionBookmark.Location"), System.Drawing.PointF)
        Me.lblSectionBookmark.Name = "lblSectionBookmark"
        Me.lblSectionBookmark.Size = CType(resources.GetObject("lblSectionBookmark.Size"), System.Drawing.SizeF)
        Me.lblSectionBookmark.Text = "[Bookmark]"
        Me.lblSectionBookmark.Visible = False
        '
        'grpSectionFooter
        '
        Me.grpSectionFooter.Height = 0.0!
        Me.grpSectionFooter.KeepTogether = True
        Me.grpSectionFooter.Name = "grpSectionFooter"
        Me.grpSectionFooter.Visible = False
        '
        'grpCategory
        '
        Me.grpCategory.CanShrink = True
        Me.grpCategory.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbCategory, Me.lblCategoryBookmark})
        Me.grpCategory.DataField = "CategoryName"
        Me.grpCategory.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpCategory.Height = 0.5729167!
        Me.grpCategory.Name = "grpCategory"
        '
        'tbCategory
        '
        Me.tbCategory.CanShrink = True
        Me.tbCategory.DataField = "CategoryName"
        Me.tbCategory.DistinctField = Nothing
        Me.tbCategory.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCategory.Location = CType(resources.GetObject("tbCategory.Location"), System.Drawing.PointF)
        Me.tbCategory.Name = "tbCategory"
        Me.tbCategory.OutputFormat = Nothing
        Me.tbCategory.Size = CType(resources.GetObject("tbCategory.Size"), System.Drawing.SizeF)
        Me.tbCategory.Text = "[tbCategory]"
        '
        'lblCategoryBookmark
        '
        Me.lblCategoryBookmark.DataField = "CategoryBookmark"
        Me.lblCategoryBookmark.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblCategoryBookmark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCategoryBookmark.HyperLink = Nothing
        Me.lblCategoryBookmark.Location = CType(resources.GetObject("lblCategoryBookmark.Location"), System.Drawing.PointF)
        Me.lblCategoryBookmark.Name = "lblCategoryBookmark"
        Me.lblCategoryBookmark.Size = CType(resources.GetObject("lblCategoryBookmark.Size"), System.Drawing.SizeF)
        Me.lblCategoryBookmark.Text = "[Bookmark]"
        Me.lblCategoryBookmark.Visible = False
        '
        'grpCategoryFooter
        '
        Me.grpCategoryFooter.Height = 0.0!
        Me.grpCategoryFooter.KeepTogether = True
        Me.grpCategoryFooter.Name = "grpCategoryFooter"
        Me.grpCategoryFooter.Visible = False
        '
        'grpComponent
        '
        Me.grpComponent.CanShrink = True
        Me.grpComponent.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbComponent, Me.lblComponentBookmark})
        Me.grpComponent.DataField = "ComponentName"
        Me.grpComponent.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpComponent.Height = 0.53125!
        Me.grpComponent.Name = "grpComponent"
        '
        'tbComponent
        '
        Me.tbComponent.CanShrink = True
        Me.tbComponent.DataField = "ComponentName"
        Me.tbComponent.DistinctField = Nothing
        Me.tbComponent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbComponent.Location = CType(resources.GetObject("tbComponent.Location"), System.Drawing.PointF)
        Me.tbComponent.Name = "tbComponent"
        Me.tbComponent.OutputFormat = Nothing
        Me.tbComponent.Size = CType(resources.GetObject("tbComponent.Size"), System.Drawing.SizeF)
        Me.tbComponent.Text = "[tbComponent]"
        '
        'lblComponentBookmark
        '
        Me.lblComponentBookmark.DataField = "ComponentBookmark"
        Me.lblComponentBookmark.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblComponentBookmark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblComponentBookmark.HyperLink = Nothing
        Me.lblComponentBookmark.Location = CType(resources.GetObject("lblComponentBookmark.Location"), System.Drawing.PointF)
        Me.lblComponentBookmark.Name = "lblComponentBookmark"
        Me.lblComponentBookmark.Size = CType(resources.GetObject("lblComponentBookmark.Size"), System.Drawing.SizeF)
        Me.lblComponentBookmark.Text = "[Bookmark]"
        Me.lblComponentBookmark.Visible = False
        '
        'grpComponentFooter
        '
        Me.grpComponentFooter.Height = 0.0!
        Me.grpComponentFooter.KeepTogether = True
        Me.grpComponentFooter.Name = "grpComponentFooter"
        Me.grpComponentFooter.Visible = False
        '
        'grpNarrativeType
        '
        Me.grpNarrativeType.CanShrink = True
        Me.grpNarrativeType.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNarrativeType})
        Me.grpNarrativeType.DataField = "NarrativeTypeName"
        Me.grpNarrativeType.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpNarrativeType.Height = 0.28125!
        Me.grpNarrativeType.KeepTogether = True
        Me.grpNarrativeType.Name = "grpNarrativeType"
        '
        'tbNarrativeType
        '
        Me.tbNarrativeType.CanShrink = True
        Me.tbNarrativeType.DataField = "NarrativeTypeName"
        Me.tbNarrativeType.DistinctField = Nothing
        Me.tbNarrativeType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNarrativeType.Location = CType(resources.GetObject("tbNarrativeType.Location"), System.Drawing.PointF)
        Me.tbNarrativeType.Name = "tbNarrativeType"
        Me.tbNarrativeType.OutputFormat = Nothing
        Me.tbNarrativeType.Size = CType(resources.GetObject("tbNarrativeType.Size"), System.Drawing.SizeF)
        Me.tbNarrativeType.Text = "[tbNarrativeType]"
        '
        'grpNarrativeTypeFooter
        '
        Me.grpNarrativeTypeFooter.Height = 0.1!
        Me.grpNarrativeTypeFooter.KeepTogether = True
        Me.grpNarrativeTypeFooter.Name = "grpNarrativeTypeFooter"
        '
        'grpNarrative
        '
        Me.grpNarrative.CanShrink = True
        Me.grpNarrative.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNarrativeLineNumber, Me.rtbFullText})
        Me.grpNarrative.DataField = "NarrativeLineNumber"
        Me.grpNarrative.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpNarrative.Height = 0.5104167!
        Me.grpNarrative.KeepTogether = True
        Me.grpNarrative.Name = "grpNarrative"
        '
        'tbNarrativeLineNumber
        '
        Me.tbNarrativeLineNumber.CanShrink = True
        Me.tbNarrativeLineNumber.DataField = "NarrativeLineNumber"
        Me.tbNarrativeLineNumber.DistinctField = Nothing
        Me.tbNarrativeLineNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNarrativeLineNumber.Location = CType(resources.GetObject("tbNarrativeLineNumber.Location"), System.Drawing.PointF)
        Me.tbNarrativeLineNumber.Name = "tbNarrativeLineNumber"
        Me.tbNarrativeLineNumber.OutputFormat = Nothing
        Me.tbNarrativeLineNumber.Size = CType(resources.GetObject("tbNarrativeLineNumber.Size"), System.Drawing.SizeF)
        Me.tbNarrativeLineNumber.Text = "[tbNarrativeLineNumber]"
        '
        'rtbFullText
        '
        Me.rtbFullText.AutoReplaceFields = True
        Me.rtbFullText.BackColor = System.Drawing.Color.Transparent
        Me.rtbFullText.DataField = "NarrativeFullText"
        Me.rtbFullText.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbFullText.ForeColor = System.Drawing.Color.Black
        Me.rtbFullText.Location = CType(resources.GetObject("rtbFullText.Location"), System.Drawing.PointF)
        Me.rtbFullText.Name = "rtbFullText"
        Me.rtbFullText.RTF = "{\rtf1{\fonttbl{\f0\fnil\fcharset0 Arial;}}{\stylesheet{\ql\li0\ri0\nowidctlpar\sl2" & _
            "40\slmult\faauto\fs20\f0 Normal;}}\pard\plain\s0\li0\ri0\ql\nowidctlpar\sl240\slmu" & _
            "lt\faauto\f0\fs20{\f0 rtbFullText\par}}"
        Me.rtbFullText.SelectedText = ""
        Me.rtbFullText.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
        Me.rtbFullText.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtbFullText.SelectionBullet = False
        Me.rtbFullText.SelectionCharOffset = 0.0!
        Me.rtbFullText.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtbFullText.SelectionFont = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbFullText.SelectionHangingIndent = 0.0!
        Me.rtbFullText.SelectionIndent = 0.0!
        Me.rtbFullText.SelectionLength = 0
        Me.rtbFullText.SelectionRightIndent = 0.0!
        Me.rtbFullText.SelectionStart = 0
        Me.rtbFullText.Size = CType(resources.GetObject("rtbFullText.Size"), System.Drawing.SizeF)
        '
        'grpFigureSetRef
        '
        Me.grpFigureSetRef.CanShrink = True
        Me.grpFigureSetRef.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbFigureSetRef, Me.grpFigureSetRef_RecordIndex})
        Me.grpFigureSetRef.Height = 0.78125!
        Me.grpFigureSetRef.KeepTogether = True
        Me.grpFigureSetRef.Name = "grpFigureSetRef"
        '
        'tbFigureSetRef
        '
        Me.tbFigureSetRef.CanShrink = True
        Me.tbFigureSetRef.DataField = "FigureSetID"
        Me.tbFigureSetRef.DistinctField = Nothing
        Me.tbFigureSetRef.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFigureSetRef.ForeColor = System.Drawing.Color.Maroon
        Me.tbFigureSetRef.Location = CType(resources.GetObject("tbFigureSetRef.Location"), System.Drawing.PointF)
        Me.tbFigureSetRef.Name = "tbFigureSetRef"
        Me.tbFigureSetRef.OutputFormat = Nothing
        Me.tbFigureSetRef.Size = CType(resources.GetObject("tbFigureSetRef.Size"), System.Drawing.SizeF)
        Me.tbFigureSetRef.Text = "[tbFigureSetRef]"
        '
        'NoDataHeader
        '
        Me.NoDataHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNoData})
        Me.NoDataHeader.Height = 1.15625!
        Me.NoDataHeader.Name = "NoDataHeader"
        Me.NoDataHeader.Visible = False
        '
        'tbNoData
        '
        Me.tbNoData.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbNoData.CanGrow = False
        Me.tbNoData.DistinctField = Nothing
        Me.tbNoData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNoData.ForeColor = System.Drawing.Color.Maroon
        Me.tbNoData.Location = CType(resources.GetObject("tbNoData.Location"), System.Drawing.PointF)
        Me.tbNoData.Name = "tbNoData"
        Me.tbNoData.OutputFormat = "#,##0.00"
        Me.tbNoData.Size = CType(resources.GetObject("tbNoData.Size"), System.Drawing.SizeF)
        Me.tbNoData.Text = "No narratives/comments reported for this building"
        Me.tbNoData.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Bottom
        '
        'NoDataFooter
        '
        Me.NoDataFooter.Height = 0.0!
        Me.NoDataFooter.Name = "NoDataFooter"
        Me.NoDataFooter.Visible = False
        '
        'grpFigureSetRef_RecordIndex
        '
        Me.grpFigureSetRef_RecordIndex.DataField = "RecordIndex"
        Me.grpFigureSetRef_RecordIndex.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFigureSetRef_RecordIndex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpFigureSetRef_RecordIndex.HyperLink = Nothing
        Me.grpFigureSetRef_RecordIndex.Location = CType(resources.GetObject("grpFigureSetRef_RecordIndex.Location"), System.Drawing.PointF)
        Me.grpFigureSetRef_RecordIndex.Name = "grpFigureSetRef_RecordIndex"
        Me.grpFigureSetRef_RecordIndex.Size = CType(resources.GetObject("grpFigureSetRef_RecordIndex.Size"), System.Drawing.SizeF)
        Me.grpFigureSetRef_RecordIndex.Text = "[RecordIndex]"
        Me.grpFigureSetRef_RecordIndex.Visible = False
        '
        'BuildingNarrativesReport
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.885417!
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.grpBuildingUnit)
        Me.Sections.Add(Me.NoDataHeader)
        Me.Sections.Add(Me.grpDivision)
        Me.Sections.Add(Me.grpSection)
        Me.Sections.Add(Me.grpCategory)
        Me.Sections.Add(Me.grpComponent)
        Me.Sections.Add(Me.grpNarrativeType)
        Me.Sections.Add(Me.grpNarrative)
        Me.Sections.Add(Me.ThisDetail)
        Me.Sections.Add(Me.grpFigureSetRef)
        Me.Sections.Add(Me.grpNarrativeTypeFooter)
        Me.Sections.Add(Me.grpComponentFooter)
        Me.Sections.Add(Me.grpCategoryFooter)
        Me.Sections.Add(Me.grpSectionFooter)
        Me.Sections.Add(Me.grpDivisionFooter)
        Me.Sections.Add(Me.NoDataFooter)
        Me.Sections.Add(Me.grpBuildingFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        CType(Me.ThisDetail_RecordIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBuildingUnitBookmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDivision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDivisionBookmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSectionBookmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategoryBookmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbComponent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComponentBookmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbNarrativeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbNarrativeLineNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFigureSetRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFigureSetRef_RecordIndex, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
