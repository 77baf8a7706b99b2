Imports DorraNex.Residential.Printing.DAL

Namespace Reports
Partial Public Class NarrativesReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (Components) Is Nothing) Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
  Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
  Private WithEvents ThisDetail As DataDynamics.ActiveReports.Detail
  Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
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
  Private WithEvents tbNarrativeLineLabel As DataDynamics.ActiveReports.TextBox
  Private WithEvents lblSectionBookmark As DataDynamics.ActiveReports.Label
  Private WithEvents lblCategoryBookmark As DataDynamics.ActiveReports.Label
  Private WithEvents lblComponentBookmark As DataDynamics.ActiveReports.Label
  Private WithEvents srvNarrativePictures As DataDynamics.ActiveReports.SubReport
  Private WithEvents tbNoData As DataDynamics.ActiveReports.TextBox
  Private WithEvents NoDataHeader As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents NoDataFooter As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents tbFigureSetRef As DataDynamics.ActiveReports.TextBox
  Private WithEvents grpFigureSetRef As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents ThisDetail_DataRow As DataDynamics.ActiveReports.Label
  Private WithEvents grpFigureSetRef_DataRow As DataDynamics.ActiveReports.Label

  'NOTE: The following procedure is required by the ActiveReports Designer
  'It can be modified using the ActiveReports Designer.
  'Do not modify it using the code editor.
  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NarrativesReport))
    Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
    Me.ThisDetail = New DataDynamics.ActiveReports.Detail
    Me.srvNarrativePictures = New DataDynamics.ActiveReports.SubReport
    Me.ThisDetail_DataRow = New DataDynamics.ActiveReports.Label
    Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
    Me.grpSection = New DataDynamics.ActiveReports.GroupHeader
    Me.tbSection = New DataDynamics.ActiveReports.TextBox
    Me.lblSectionBookmark = New DataDynamics.ActiveReports.Label
    Me.rtbSectionNotes = New DataDynamics.ActiveReports.RichTextBox
    Me.grpSectionFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpCategory = New DataDynamics.ActiveReports.GroupHeader
    Me.tbCategory = New DataDynamics.ActiveReports.TextBox
    Me.lblCategoryBookmark = New DataDynamics.ActiveReports.Label
    Me.rtbCategoryNotes = New DataDynamics.ActiveReports.RichTextBox
    Me.grpCategoryFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpComponent = New DataDynamics.ActiveReports.GroupHeader
    Me.tbComponent = New DataDynamics.ActiveReports.TextBox
    Me.lblComponentBookmark = New DataDynamics.ActiveReports.Label
    Me.rtbComponentNotes = New DataDynamics.ActiveReports.RichTextBox
    Me.grpComponentFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpNarrativeType = New DataDynamics.ActiveReports.GroupHeader
    Me.tbNarrativeType = New DataDynamics.ActiveReports.TextBox
    Me.grpNarrativeTypeFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpNarrative = New DataDynamics.ActiveReports.GroupHeader
    Me.tbNarrativeLineLabel = New DataDynamics.ActiveReports.TextBox
    Me.rtbNarrative = New DataDynamics.ActiveReports.RichTextBox
    Me.grpFigureSetRef = New DataDynamics.ActiveReports.GroupFooter
    Me.tbFigureSetRef = New DataDynamics.ActiveReports.TextBox
    Me.grpFigureSetRef_DataRow = New DataDynamics.ActiveReports.Label
    Me.NoDataHeader = New DataDynamics.ActiveReports.GroupHeader
    Me.tbNoData = New DataDynamics.ActiveReports.TextBox
    Me.NoDataFooter = New DataDynamics.ActiveReports.GroupFooter
    CType(Me.ThisDetail_DataRow, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbSection, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblSectionBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbCategory, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCategoryBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbComponent, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblComponentBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbNarrativeType, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbNarrativeLineLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbFigureSetRef, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.grpFigureSetRef_DataRow, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'ThisPageHeader
    '
    Me.ThisPageHeader.Height = 0.5!
    Me.ThisPageHeader.Name = "ThisPageHeader"
    '
    'ThisDetail
    '
    Me.ThisDetail.CanShrink = True
    Me.ThisDetail.ColumnSpacing = 0.0!
    Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvNarrativePictures, Me.ThisDetail_DataRow})
    Me.ThisDetail.Height = 0.4166667!
    Me.ThisDetail.KeepTogether = True
    Me.ThisDetail.Name = "ThisDetail"
    '
    'srvNarrativePictures
    '
    Me.srvNarrativePictures.Border.BottomColor = System.Drawing.Color.Black
    Me.srvNarrativePictures.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.srvNarrativePictures.Border.LeftColor = System.Drawing.Color.Black
    Me.srvNarrativePictures.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.srvNarrativePictures.Border.RightColor = System.Drawing.Color.Black
    Me.srvNarrativePictures.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.srvNarrativePictures.Border.TopColor = System.Drawing.Color.Black
    Me.srvNarrativePictures.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.srvNarrativePictures.CloseBorder = False
    Me.srvNarrativePictures.Height = 0.251!
    Me.srvNarrativePictures.Left = 0.75!
    Me.srvNarrativePictures.Name = "srvNarrativePictures"
    Me.srvNarrativePictures.Report = Nothing
    Me.srvNarrativePictures.ReportName = "SubReport1"
    Me.srvNarrativePictures.Top = 0.0!
    Me.srvNarrativePictures.Width = 3.563!
    '
    'ThisDetail_DataRow
    '
    Me.ThisDetail_DataRow.Border.BottomColor = System.Drawing.Color.Black
    Me.ThisDetail_DataRow.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ThisDetail_DataRow.Border.LeftColor = System.Drawing.Color.Black
    Me.ThisDetail_DataRow.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ThisDetail_DataRow.Border.RightColor = System.Drawing.Color.Black
    Me.ThisDetail_DataRow.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ThisDetail_DataRow.Border.TopColor = System.Drawing.Color.Black
    Me.ThisDetail_DataRow.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ThisDetail_DataRow.DataField = "DataRow"
    Me.ThisDetail_DataRow.Height = 0.1875!
    Me.ThisDetail_DataRow.HyperLink = Nothing
    Me.ThisDetail_DataRow.Left = 0.0!
    Me.ThisDetail_DataRow.Name = "ThisDetail_DataRow"
    Me.ThisDetail_DataRow.Style = "color: #C000C0; ddo-char-set: 0; font-size: 8.25pt; "
    Me.ThisDetail_DataRow.Text = "[DataRow]"
    Me.ThisDetail_DataRow.Top = 0.0!
    Me.ThisDetail_DataRow.Visible = False
    Me.ThisDetail_DataRow.Width = 0.5!
    '
    'ThisPageFooter
    '
    Me.ThisPageFooter.Height = 0.75!
    Me.ThisPageFooter.Name = "ThisPageFooter"
    '
    'grpSection
    '
    Me.grpSection.CanShrink = True
    Me.grpSection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbSection, Me.lblSectionBookmark, Me.rtbSectionNotes})
    Me.grpSection.DataField = "Section_ID"
    Me.grpSection.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
    Me.grpSection.Height = 0.5625!
    Me.grpSection.Name = "grpSection"
    '
    'tbSection
    '
    Me.tbSection.Border.BottomColor = System.Drawing.Color.Black
    Me.tbSection.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbSection.Border.LeftColor = System.Drawing.Color.Black
    Me.tbSection.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbSection.Border.RightColor = System.Drawing.Color.Black
    Me.tbSection.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbSection.Border.TopColor = System.Drawing.Color.Black
    Me.tbSection.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbSection.CanShrink = True
    Me.tbSection.DataField = "Section_Name"
    Me.tbSection.Height = 0.1875!
    Me.tbSection.Left = 0.0!
    Me.tbSection.Name = "tbSection"
    Me.tbSection.Style = "color: MidnightBlue; text-align: center; font-weight: bold; font-size: 14.25pt; "
    Me.tbSection.Text = "[tbSection]"
    Me.tbSection.Top = 0.0!
    Me.tbSection.Width = 4.3125!
    '
    'lblSectionBookmark
    '
    Me.lblSectionBookmark.Border.BottomColor = System.Drawing.Color.Black
    Me.lblSectionBookmark.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblSectionBookmark.Border.LeftColor = System.Drawing.Color.Black
    Me.lblSectionBookmark.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblSectionBookmark.Border.RightColor = System.Drawing.Color.Black
    Me.lblSectionBookmark.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblSectionBookmark.Border.TopColor = System.Drawing.Color.Black
    Me.lblSectionBookmark.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblSectionBookmark.DataField = "Section_Bookmark"
    Me.lblSectionBookmark.Height = 0.1979167!
    Me.lblSectionBookmark.HyperLink = Nothing
    Me.lblSectionBookmark.Left = 3.8125!
    Me.lblSectionBookmark.Name = "lblSectionBookmark"
    Me.lblSectionBookmark.Style = "color: #C000C0; "
    Me.lblSectionBookmark.Text = "[Bookmark]"
    Me.lblSectionBookmark.Top = 0.25!
    Me.lblSectionBookmark.Visible = False
    Me.lblSectionBookmark.Width = 1.0!
    '
    'rtbSectionNotes
    '
    Me.rtbSectionNotes.AutoReplaceFields = True
    Me.rtbSectionNotes.BackColor = System.Drawing.Color.Transparent
    Me.rtbSectionNotes.Border.BottomColor = System.Drawing.Color.Black
    Me.rtbSectionNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbSectionNotes.Border.LeftColor = System.Drawing.Color.Black
    Me.rtbSectionNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbSectionNotes.Border.RightColor = System.Drawing.Color.Black
    Me.rtbSectionNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbSectionNotes.Border.TopColor = System.Drawing.Color.Black
    Me.rtbSectionNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbSectionNotes.DataField = "Section_Notes"
    Me.rtbSectionNotes.Font = New System.Drawing.Font("Arial", 9.0!)
    Me.rtbSectionNotes.ForeColor = System.Drawing.Color.Black
    Me.rtbSectionNotes.Height = 0.1875!
    Me.rtbSectionNotes.Left = 0.0!
    Me.rtbSectionNotes.Name = "rtbSectionNotes"
    Me.rtbSectionNotes.RTF = resources.GetString("rtbSectionNotes.RTF")
    Me.rtbSectionNotes.Top = 0.3125!
    Me.rtbSectionNotes.Width = 2.875!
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
    Me.grpCategory.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbCategory, Me.lblCategoryBookmark, Me.rtbCategoryNotes})
    Me.grpCategory.DataField = "Category_ID"
    Me.grpCategory.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
    Me.grpCategory.Height = 0.6875!
    Me.grpCategory.Name = "grpCategory"
    '
    'tbCategory
    '
    Me.tbCategory.Border.BottomColor = System.Drawing.Color.Black
    Me.tbCategory.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbCategory.Border.LeftColor = System.Drawing.Color.Black
    Me.tbCategory.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbCategory.Border.RightColor = System.Drawing.Color.Black
    Me.tbCategory.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbCategory.Border.TopColor = System.Drawing.Color.Black
    Me.tbCategory.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbCategory.CanShrink = True
    Me.tbCategory.DataField = "Category_Name"
    Me.tbCategory.Height = 0.1875!
    Me.tbCategory.Left = 0.0!
    Me.tbCategory.Name = "tbCategory"
    Me.tbCategory.Style = "ddo-char-set: 0; font-weight: bold; font-size: 11.25pt; "
    Me.tbCategory.Text = "[tbCategory]"
    Me.tbCategory.Top = 0.125!
    Me.tbCategory.Width = 4.3125!
    '
    'lblCategoryBookmark
    '
    Me.lblCategoryBookmark.Border.BottomColor = System.Drawing.Color.Black
    Me.lblCategoryBookmark.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblCategoryBookmark.Border.LeftColor = System.Drawing.Color.Black
    Me.lblCategoryBookmark.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblCategoryBookmark.Border.RightColor = System.Drawing.Color.Black
    Me.lblCategoryBookmark.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblCategoryBookmark.Border.TopColor = System.Drawing.Color.Black
    Me.lblCategoryBookmark.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblCategoryBookmark.DataField = "Category_Bookmark"
    Me.lblCategoryBookmark.Height = 0.1979167!
    Me.lblCategoryBookmark.HyperLink = Nothing
    Me.lblCategoryBookmark.Left = 3.8125!
    Me.lblCategoryBookmark.Name = "lblCategoryBookmark"
    Me.lblCategoryBookmark.Style = "color: #C000C0; "
    Me.lblCategoryBookmark.Text = "[Bookmark]"
    Me.lblCategoryBookmark.Top = 0.375!
    Me.lblCategoryBookmark.Visible = False
    Me.lblCategoryBookmark.Width = 1.0!
    '
    'rtbCategoryNotes
    '
    Me.rtbCategoryNotes.AutoReplaceFields = True
    Me.rtbCategoryNotes.BackColor = System.Drawing.Color.Transparent
    Me.rtbCategoryNotes.Border.BottomColor = System.Drawing.Color.Black
    Me.rtbCategoryNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbCategoryNotes.Border.LeftColor = System.Drawing.Color.Black
    Me.rtbCategoryNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbCategoryNotes.Border.RightColor = System.Drawing.Color.Black
    Me.rtbCategoryNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbCategoryNotes.Border.TopColor = System.Drawing.Color.Black
    Me.rtbCategoryNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbCategoryNotes.DataField = "Category_Notes"
    Me.rtbCategoryNotes.Font = New System.Drawing.Font("Arial", 9.0!)
    Me.rtbCategoryNotes.ForeColor = System.Drawing.Color.Black
    Me.rtbCategoryNotes.Height = 0.1875!
    Me.rtbCategoryNotes.Left = 0.0!
    Me.rtbCategoryNotes.Name = "rtbCategoryNotes"
    Me.rtbCategoryNotes.RTF = resources.GetString("rtbCategoryNotes.RTF")
    Me.rtbCategoryNotes.Top = 0.4375!
    Me.rtbCategoryNotes.Width = 2.875!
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
    Me.grpComponent.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbComponent, Me.lblComponentBookmark, Me.rtbComponentNotes})
    Me.grpComponent.DataField = "Component_ID"
    Me.grpComponent.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
    Me.grpComponent.Height = 0.6875!
    Me.grpComponent.Name = "grpComponent"
    '
    'tbComponent
    '
    Me.tbComponent.Border.BottomColor = System.Drawing.Color.Black
    Me.tbComponent.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbComponent.Border.LeftColor = System.Drawing.Color.Black
    Me.tbComponent.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbComponent.Border.RightColor = System.Drawing.Color.Black
    Me.tbComponent.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbComponent.Border.TopColor = System.Drawing.Color.Black
    Me.tbComponent.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbComponent.CanShrink = True
    Me.tbComponent.DataField = "Component_Name"
    Me.tbComponent.Height = 0.1875!
    Me.tbComponent.Left = 0.0!
    Me.tbComponent.Name = "tbComponent"
    Me.tbComponent.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
    Me.tbComponent.Text = "[tbComponent]"
    Me.tbComponent.Top = 0.125!
    Me.tbComponent.Width = 4.3125!
    '
    'lblComponentBookmark
    '
    Me.lblComponentBookmark.Border.BottomColor = System.Drawing.Color.Black
    Me.lblComponentBookmark.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblComponentBookmark.Border.LeftColor = System.Drawing.Color.Black
    Me.lblComponentBookmark.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblComponentBookmark.Border.RightColor = System.Drawing.Color.Black
    Me.lblComponentBookmark.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblComponentBookmark.Border.TopColor = System.Drawing.Color.Black
    Me.lblComponentBookmark.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblComponentBookmark.DataField = "Component_Bookmark"
    Me.lblComponentBookmark.Height = 0.1979167!
    Me.lblComponentBookmark.HyperLink = Nothing
    Me.lblComponentBookmark.Left = 3.8125!
    Me.lblComponentBookmark.Name = "lblComponentBookmark"
    Me.lblComponentBookmark.Style = "color: #C000C0; "
    Me.lblComponentBookmark.Text = "[Bookmark]"
    Me.lblComponentBookmark.Top = 0.375!
    Me.lblComponentBookmark.Visible = False
    Me.lblComponentBookmark.Width = 1.0!
    '
    'rtbComponentNotes
    '
    Me.rtbComponentNotes.AutoReplaceFields = True
    Me.rtbComponentNotes.BackColor = System.Drawing.Color.Transparent
    Me.rtbComponentNotes.Border.BottomColor = System.Drawing.Color.Black
    Me.rtbComponentNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbComponentNotes.Border.LeftColor = System.Drawing.Color.Black
    Me.rtbComponentNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbComponentNotes.Border.RightColor = System.Drawing.Color.Black
    Me.rtbComponentNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbComponentNotes.Border.TopColor = System.Drawing.Color.Black
    Me.rtbComponentNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbComponentNotes.DataField = "Component_Notes"
    Me.rtbComponentNotes.Font = New System.Drawing.Font("Arial", 9.0!)
    Me.rtbComponentNotes.ForeColor = System.Drawing.Color.Black
    Me.rtbComponentNotes.Height = 0.1875!
    Me.rtbComponentNotes.Left = 0.0!
    Me.rtbComponentNotes.Name = "rtbComponentNotes"
    Me.rtbComponentNotes.RTF = resources.GetString("rtbComponentNotes.RTF")
    Me.rtbComponentNotes.Top = 0.4375!
    Me.rtbComponentNotes.Width = 2.875!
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
    Me.grpNarrativeType.DataField = "Narrative_Type"
    Me.grpNarrativeType.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
    Me.grpNarrativeType.Height = 0.28125!
    Me.grpNarrativeType.KeepTogether = True
    Me.grpNarrativeType.Name = "grpNarrativeType"
    '
    'tbNarrativeType
    '
    Me.tbNarrativeType.Border.BottomColor = System.Drawing.Color.Black
    Me.tbNarrativeType.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeType.Border.LeftColor = System.Drawing.Color.Black
    Me.tbNarrativeType.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeType.Border.RightColor = System.Drawing.Color.Black
    Me.tbNarrativeType.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeType.Border.TopColor = System.Drawing.Color.Black
    Me.tbNarrativeType.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeType.CanShrink = True
    Me.tbNarrativeType.DataField = "Narrative_Type"
    Me.tbNarrativeType.Height = 0.1875!
    Me.tbNarrativeType.Left = 0.0!
    Me.tbNarrativeType.Name = "tbNarrativeType"
    Me.tbNarrativeType.Style = "ddo-char-set: 0; font-style: italic; font-size: 9.75pt; "
    Me.tbNarrativeType.Text = "[tbNarrativeType]"
    Me.tbNarrativeType.Top = 0.0!
    Me.tbNarrativeType.Width = 4.3125!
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
    Me.grpNarrative.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNarrativeLineLabel, Me.rtbNarrative})
    Me.grpNarrative.DataField = "Narrative_ID"
    Me.grpNarrative.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
    Me.grpNarrative.Height = 0.5104167!
    Me.grpNarrative.KeepTogether = True
    Me.grpNarrative.Name = "grpNarrative"
    '
    'tbNarrativeLineLabel
    '
    Me.tbNarrativeLineLabel.Border.BottomColor = System.Drawing.Color.Black
    Me.tbNarrativeLineLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeLineLabel.Border.LeftColor = System.Drawing.Color.Black
    Me.tbNarrativeLineLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeLineLabel.Border.RightColor = System.Drawing.Color.Black
    Me.tbNarrativeLineLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeLineLabel.Border.TopColor = System.Drawing.Color.Black
    Me.tbNarrativeLineLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNarrativeLineLabel.CanShrink = True
    Me.tbNarrativeLineLabel.DataField = "Narrative_Label"
    Me.tbNarrativeLineLabel.Height = 0.2!
    Me.tbNarrativeLineLabel.Left = 0.0!
    Me.tbNarrativeLineLabel.Name = "tbNarrativeLineLabel"
    Me.tbNarrativeLineLabel.Style = "ddo-char-set: 0; font-size: 9pt; "
    Me.tbNarrativeLineLabel.Text = "[tbNarrativeLineNumber]"
    Me.tbNarrativeLineLabel.Top = 0.125!
    Me.tbNarrativeLineLabel.Width = 0.56!
    '
    'rtbNarrative
    '
    Me.rtbNarrative.AutoReplaceFields = True
    Me.rtbNarrative.BackColor = System.Drawing.Color.Transparent
    Me.rtbNarrative.Border.BottomColor = System.Drawing.Color.Black
    Me.rtbNarrative.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbNarrative.Border.LeftColor = System.Drawing.Color.Black
    Me.rtbNarrative.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbNarrative.Border.RightColor = System.Drawing.Color.Black
    Me.rtbNarrative.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbNarrative.Border.TopColor = System.Drawing.Color.Black
    Me.rtbNarrative.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.rtbNarrative.Font = New System.Drawing.Font("Arial", 9.0!)
    Me.rtbNarrative.ForeColor = System.Drawing.Color.Black
    Me.rtbNarrative.Height = 0.1875!
    Me.rtbNarrative.Left = 0.6!
    Me.rtbNarrative.Name = "rtbNarrative"
    Me.rtbNarrative.RTF = resources.GetString("rtbNarrative.RTF")
    Me.rtbNarrative.Top = 0.125!
    Me.rtbNarrative.Width = 2.875!
    '
    'grpFigureSetRef
    '
    Me.grpFigureSetRef.CanShrink = True
    Me.grpFigureSetRef.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbFigureSetRef, Me.grpFigureSetRef_DataRow})
    Me.grpFigureSetRef.Height = 0.78125!
    Me.grpFigureSetRef.KeepTogether = True
    Me.grpFigureSetRef.Name = "grpFigureSetRef"
    '
    'tbFigureSetRef
    '
    Me.tbFigureSetRef.Border.BottomColor = System.Drawing.Color.Black
    Me.tbFigureSetRef.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbFigureSetRef.Border.LeftColor = System.Drawing.Color.Black
    Me.tbFigureSetRef.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbFigureSetRef.Border.RightColor = System.Drawing.Color.Black
    Me.tbFigureSetRef.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbFigureSetRef.Border.TopColor = System.Drawing.Color.Black
    Me.tbFigureSetRef.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbFigureSetRef.CanShrink = True
    Me.tbFigureSetRef.Height = 0.1875!
    Me.tbFigureSetRef.Left = 0.6!
    Me.tbFigureSetRef.Name = "tbFigureSetRef"
    Me.tbFigureSetRef.Style = "color: Maroon; ddo-char-set: 0; font-weight: bold; font-style: italic; font-size:" & _
        " 9.75pt; "
    Me.tbFigureSetRef.Text = "[tbFigureSetRef]"
    Me.tbFigureSetRef.Top = 0.0625!
    Me.tbFigureSetRef.Width = 3.125!
    '
    'grpFigureSetRef_DataRow
    '
    Me.grpFigureSetRef_DataRow.Border.BottomColor = System.Drawing.Color.Black
    Me.grpFigureSetRef_DataRow.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.grpFigureSetRef_DataRow.Border.LeftColor = System.Drawing.Color.Black
    Me.grpFigureSetRef_DataRow.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.grpFigureSetRef_DataRow.Border.RightColor = System.Drawing.Color.Black
    Me.grpFigureSetRef_DataRow.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.grpFigureSetRef_DataRow.Border.TopColor = System.Drawing.Color.Black
    Me.grpFigureSetRef_DataRow.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.grpFigureSetRef_DataRow.DataField = "DataRow"
    Me.grpFigureSetRef_DataRow.Height = 0.1875!
    Me.grpFigureSetRef_DataRow.HyperLink = Nothing
    Me.grpFigureSetRef_DataRow.Left = 0.0!
    Me.grpFigureSetRef_DataRow.Name = "grpFigureSetRef_DataRow"
    Me.grpFigureSetRef_DataRow.Style = "color: #C000C0; ddo-char-set: 0; font-size: 8.25pt; "
    Me.grpFigureSetRef_DataRow.Text = "[DataRow]"
    Me.grpFigureSetRef_DataRow.Top = 0.0625!
    Me.grpFigureSetRef_DataRow.Visible = False
    Me.grpFigureSetRef_DataRow.Width = 0.5625!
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
    Me.tbNoData.Border.BottomColor = System.Drawing.Color.Black
    Me.tbNoData.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNoData.Border.LeftColor = System.Drawing.Color.Black
    Me.tbNoData.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNoData.Border.RightColor = System.Drawing.Color.Black
    Me.tbNoData.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNoData.Border.TopColor = System.Drawing.Color.Black
    Me.tbNoData.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.tbNoData.CanGrow = False
    Me.tbNoData.Height = 1.0!
    Me.tbNoData.Left = 0.0!
    Me.tbNoData.Name = "tbNoData"
    Me.tbNoData.OutputFormat = resources.GetString("tbNoData.OutputFormat")
    Me.tbNoData.Style = "color: Maroon; ddo-char-set: 0; text-align: center; font-weight: bold; font-size: " & _
        "12pt; vertical-align: bottom; "
    Me.tbNoData.Text = "No narratives/comments reported for this report"
    Me.tbNoData.Top = 0.0!
    Me.tbNoData.Width = 4.3125!
    '
    'NoDataFooter
    '
    Me.NoDataFooter.Height = 0.0!
    Me.NoDataFooter.Name = "NoDataFooter"
    Me.NoDataFooter.Visible = False
    '
    'NarrativesReport
    '
    Me.MasterReport = False
    Me.PageSettings.Margins.Bottom = 0.0!
    Me.PageSettings.Margins.Top = 0.0!
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 4.885417!
    Me.Sections.Add(Me.ThisPageHeader)
    Me.Sections.Add(Me.NoDataHeader)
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
    Me.Sections.Add(Me.NoDataFooter)
    Me.Sections.Add(Me.ThisPageFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; " & _
                "font-size: 10pt; color: Black; ", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: it" & _
                "alic; ", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
    CType(Me.ThisDetail_DataRow, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbSection, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblSectionBookmark, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbCategory, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCategoryBookmark, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbComponent, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblComponentBookmark, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbNarrativeType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbNarrativeLineLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbFigureSetRef, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.grpFigureSetRef_DataRow, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

  Friend WithEvents rtbNarrative As DataDynamics.ActiveReports.RichTextBox
  Friend WithEvents rtbSectionNotes As DataDynamics.ActiveReports.RichTextBox
  Friend WithEvents rtbCategoryNotes As DataDynamics.ActiveReports.RichTextBox
  Friend WithEvents rtbComponentNotes As DataDynamics.ActiveReports.RichTextBox
End Class
End Namespace
