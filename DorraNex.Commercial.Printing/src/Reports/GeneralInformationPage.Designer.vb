Namespace Reports
Partial Public Class GeneralInformationPage
  Inherits BriroZo.ActiveReports.Reports.EnhancedReport

#Region " Component Designer generated code "

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso Me.Components IsNot Nothing Then
      Me.Components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the ActiveReports Designer
  'It can be modified using the ActiveReports Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GeneralInformationPage))
    Me.detRepresentedBy = New DataDynamics.ActiveReports.Detail
    Me.tbRepresentedByLabel = New DataDynamics.ActiveReports.TextBox
    Me.tbRepresentedBy = New DataDynamics.ActiveReports.TextBox
    Me.picCoverPicture = New DataDynamics.ActiveReports.Picture
    Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
    Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
    Me.ReportTitleHeader = New DataDynamics.ActiveReports.GroupHeader
    Me.tbReportTitle = New DataDynamics.ActiveReports.TextBox
    Me.ReportTitleFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.PictureHeader = New DataDynamics.ActiveReports.GroupHeader
    Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
    Me.PictureFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpInspectionAddress = New DataDynamics.ActiveReports.GroupHeader
    Me.tbInspectionAddressLabel = New DataDynamics.ActiveReports.TextBox
    Me.tbInspectionAddress = New DataDynamics.ActiveReports.TextBox
    Me.grpInspectionAddressFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpInspectionDate = New DataDynamics.ActiveReports.GroupHeader
    Me.tbInspectionDateLabel = New DataDynamics.ActiveReports.TextBox
    Me.tbInspectionDate = New DataDynamics.ActiveReports.TextBox
    Me.grpInspectionDateFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpPresentAtInspection = New DataDynamics.ActiveReports.GroupHeader
    Me.tbPresentAtInspectionLabel = New DataDynamics.ActiveReports.TextBox
    Me.tbPresentAtInspection = New DataDynamics.ActiveReports.TextBox
    Me.grpRepresentedByFooter = New DataDynamics.ActiveReports.GroupFooter
    Me.grpClientInformation = New DataDynamics.ActiveReports.GroupHeader
    Me.tbClientLabel = New DataDynamics.ActiveReports.TextBox
    Me.tbClient = New DataDynamics.ActiveReports.TextBox
    Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
    CType(Me.tbRepresentedByLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbRepresentedBy, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbInspectionAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbInspectionDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbInspectionDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbPresentAtInspectionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbPresentAtInspection, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbClientLabel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbClient, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'detRepresentedBy
    '
    Me.detRepresentedBy.CanShrink = True
    Me.detRepresentedBy.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbRepresentedByLabel, Me.tbRepresentedBy})
    Me.detRepresentedBy.Height = 0.8541667!
    Me.detRepresentedBy.KeepTogether = True
    Me.detRepresentedBy.Name = "detRepresentedBy"
    '
    'tbRepresentedByLabel
    '
    Me.tbRepresentedByLabel.CanShrink = True
    Me.tbRepresentedByLabel.DistinctField = Nothing
    Me.tbRepresentedByLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbRepresentedByLabel.Location = CType(resources.GetObject("tbRepresentedByLabel.Location"), System.Drawing.PointF)
    Me.tbRepresentedByLabel.Name = "tbRepresentedByLabel"
    Me.tbRepresentedByLabel.OutputFormat = Nothing
    Me.tbRepresentedByLabel.Size = CType(resources.GetObject("tbRepresentedByLabel.Size"), System.Drawing.SizeF)
    Me.tbRepresentedByLabel.Text = "Represented By:"
    '
    'tbRepresentedBy
    '
    Me.tbRepresentedBy.CanShrink = True
    Me.tbRepresentedBy.DistinctField = Nothing
    Me.tbRepresentedBy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbRepresentedBy.Location = CType(resources.GetObject("tbRepresentedBy.Location"), System.Drawing.PointF)
    Me.tbRepresentedBy.Name = "tbRepresentedBy"
    Me.tbRepresentedBy.OutputFormat = Nothing
    Me.tbRepresentedBy.Size = CType(resources.GetObject("tbRepresentedBy.Size"), System.Drawing.SizeF)
    Me.tbRepresentedBy.Text = "[tbRepresentedBy]"
    '
    'picCoverPicture
    '
    Me.picCoverPicture.Image = Nothing
    Me.picCoverPicture.LineColor = System.Drawing.Color.DarkBlue
    Me.picCoverPicture.LineStyle = DataDynamics.ActiveReports.LineStyle.Solid
    Me.picCoverPicture.LineWeight = 4.0!
    Me.picCoverPicture.Location = CType(resources.GetObject("picCoverPicture.Location"), System.Drawing.PointF)
    Me.picCoverPicture.Name = "picCoverPicture"
    Me.picCoverPicture.Size = CType(resources.GetObject("picCoverPicture.Size"), System.Drawing.SizeF)
    Me.picCoverPicture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
    '
    'PageHeader
    '
    Me.PageHeader.Height = 0.5!
    Me.PageHeader.Name = "PageHeader"
    '
    'PageFooter
    '
    Me.PageFooter.Height = 0.5!
    Me.PageFooter.Name = "PageFooter"
    '
    'ReportTitleHeader
    '
    Me.ReportTitleHeader.CanShrink = True
    Me.ReportTitleHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbReportTitle})
    Me.ReportTitleHeader.Height = 0.4895833!
    Me.ReportTitleHeader.Name = "ReportTitleHeader"
    '
    'tbReportTitle
    '
    Me.tbReportTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
    Me.tbReportTitle.CanShrink = True
    Me.tbReportTitle.DistinctField = Nothing
    Me.tbReportTitle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbReportTitle.ForeColor = System.Drawing.Color.DarkBlue
    Me.tbReportTitle.Location = CType(resources.GetObject("tbReportTitle.Location"), System.Drawing.PointF)
    Me.tbReportTitle.Name = "tbReportTitle"
    Me.tbReportTitle.OutputFormat = Nothing
    Me.tbReportTitle.Size = CType(resources.GetObject("tbReportTitle.Size"), System.Drawing.SizeF)
    Me.tbReportTitle.Text = "[tbReportTitle]"
    '
    'ReportTitleFooter
    '
    Me.ReportTitleFooter.CanShrink = True
    Me.ReportTitleFooter.Height = 0.0!
    Me.ReportTitleFooter.Name = "ReportTitleFooter"
    Me.ReportTitleFooter.PrintAtBottom = True
    Me.ReportTitleFooter.Visible = False
    '
    'PictureHeader
    '
    Me.PictureHeader.CanShrink = True
    Me.PictureHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picCoverPicture, Me.TextBox1})
    Me.PictureHeader.Height = 0.8541667!
    Me.PictureHeader.Name = "PictureHeader"
    '
    'TextBox1
    '
    Me.TextBox1.CanShrink = True
    Me.TextBox1.DistinctField = Nothing
    Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.OutputFormat = Nothing
    Me.TextBox1.Size = CType(resources.GetObject("TextBox1.Size"), System.Drawing.SizeF)
    Me.TextBox1.Text = "Property Photo:"
    '
    'PictureFooter
    '
    Me.PictureFooter.Height = 0.0!
    Me.PictureFooter.Name = "PictureFooter"
    Me.PictureFooter.Visible = False
    '
    'grpInspectionAddress
    '
    Me.grpInspectionAddress.CanShrink = True
    Me.grpInspectionAddress.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbInspectionAddressLabel, Me.tbInspectionAddress})
    Me.grpInspectionAddress.Height = 0.8229167!
    Me.grpInspectionAddress.Name = "grpInspectionAddress"
    '
    'tbInspectionAddressLabel
    '
    Me.tbInspectionAddressLabel.CanShrink = True
    Me.tbInspectionAddressLabel.DistinctField = Nothing
    Me.tbInspectionAddressLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbInspectionAddressLabel.Location = CType(resources.GetObject("tbInspectionAddressLabel.Location"), System.Drawing.PointF)
    Me.tbInspectionAddressLabel.Name = "tbInspectionAddressLabel"
    Me.tbInspectionAddressLabel.OutputFormat = Nothing
    Me.tbInspectionAddressLabel.Size = CType(resources.GetObject("tbInspectionAddressLabel.Size"), System.Drawing.SizeF)
    Me.tbInspectionAddressLabel.Text = "Inspection Address:"
    '
    'tbInspectionAddress
    '
    Me.tbInspectionAddress.CanShrink = True
    Me.tbInspectionAddress.DistinctField = Nothing
    Me.tbInspectionAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbInspectionAddress.Location = CType(resources.GetObject("tbInspectionAddress.Location"), System.Drawing.PointF)
    Me.tbInspectionAddress.Name = "tbInspectionAddress"
    Me.tbInspectionAddress.OutputFormat = Nothing
    Me.tbInspectionAddress.Size = CType(resources.GetObject("tbInspectionAddress.Size"), System.Drawing.SizeF)
    Me.tbInspectionAddress.Text = "[tbInspectionAddress]"
    '
    'grpInspectionAddressFooter
    '
    Me.grpInspectionAddressFooter.Height = 0.0!
    Me.grpInspectionAddressFooter.Name = "grpInspectionAddressFooter"
    Me.grpInspectionAddressFooter.Visible = False
    '
    'grpInspectionDate
    '
    Me.grpInspectionDate.CanShrink = True
    Me.grpInspectionDate.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbInspectionDateLabel, Me.tbInspectionDate})
    Me.grpInspectionDate.Height = 0.6979167!
    Me.grpInspectionDate.Name = "grpInspectionDate"
    '
    'tbInspectionDateLabel
    '
    Me.tbInspectionDateLabel.CanShrink = True
    Me.tbInspectionDateLabel.DistinctField = Nothing
    Me.tbInspectionDateLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbInspectionDateLabel.Location = CType(resources.GetObject("tbInspectionDateLabel.Location"), System.Drawing.PointF)
    Me.tbInspectionDateLabel.Name = "tbInspectionDateLabel"
    Me.tbInspectionDateLabel.OutputFormat = Nothing
    Me.tbInspectionDateLabel.Size = CType(resources.GetObject("tbInspectionDateLabel.Size"), System.Drawing.SizeF)
    Me.tbInspectionDateLabel.Text = "Inspection Date:"
    '
    'tbInspectionDate
    '
    Me.tbInspectionDate.CanShrink = True
    Me.tbInspectionDate.DistinctField = Nothing
    Me.tbInspectionDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbInspectionDate.Location = CType(resources.GetObject("tbInspectionDate.Location"), System.Drawing.PointF)
    Me.tbInspectionDate.Name = "tbInspectionDate"
    Me.tbInspectionDate.OutputFormat = Nothing
    Me.tbInspectionDate.Size = CType(resources.GetObject("tbInspectionDate.Size"), System.Drawing.SizeF)
    Me.tbInspectionDate.Text = "[tbInspectionDate]"
    '
    'grpInspectionDateFooter
    '
    Me.grpInspectionDateFooter.Height = 0.0!
    Me.grpInspectionDateFooter.Name = "grpInspectionDateFooter"
    Me.grpInspectionDateFooter.Visible = False
    '
    'grpPresentAtInspection
    '
    Me.grpPresentAtInspection.CanShrink = True
    Me.grpPresentAtInspection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbPresentAtInspectionLabel, Me.tbPresentAtInspection})
    Me.grpPresentAtInspection.Height = 0.7143282!
    Me.grpPresentAtInspection.Name = "grpPresentAtInspection"
    '
    'tbPresentAtInspectionLabel
    '
    Me.tbPresentAtInspectionLabel.CanShrink = True
    Me.tbPresentAtInspectionLabel.DistinctField = Nothing
    Me.tbPresentAtInspectionLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbPresentAtInspectionLabel.Location = CType(resources.GetObject("tbPresentAtInspectionLabel.Location"), System.Drawing.PointF)
    Me.tbPresentAtInspectionLabel.Name = "tbPresentAtInspectionLabel"
    Me.tbPresentAtInspectionLabel.OutputFormat = Nothing
    Me.tbPresentAtInspectionLabel.Size = CType(resources.GetObject("tbPresentAtInspectionLabel.Size"), System.Drawing.SizeF)
    Me.tbPresentAtInspectionLabel.Text = "Present at Inspection:"
    '
    'tbPresentAtInspection
    '
    Me.tbPresentAtInspection.CanShrink = True
    Me.tbPresentAtInspection.DistinctField = Nothing
    Me.tbPresentAtInspection.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbPresentAtInspection.Location = CType(resources.GetObject("tbPresentAtInspection.Location"), System.Drawing.PointF)
    Me.tbPresentAtInspection.Name = "tbPresentAtInspection"
    Me.tbPresentAtInspection.OutputFormat = Nothing
    Me.tbPresentAtInspection.Size = CType(resources.GetObject("tbPresentAtInspection.Size"), System.Drawing.SizeF)
    Me.tbPresentAtInspection.Text = "[tbPresentAtInspection]"
    '
    'grpRepresentedByFooter
    '
    Me.grpRepresentedByFooter.Height = 0.0!
    Me.grpRepresentedByFooter.Name = "grpRepresentedByFooter"
    Me.grpRepresentedByFooter.Visible = False
    '
    'grpClientInformation
    '
    Me.grpClientInformation.CanShrink = True
    Me.grpClientInformation.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbClientLabel, Me.tbClient})
    Me.grpClientInformation.Height = 0.5520833!
    Me.grpClientInformation.Name = "grpClientInformation"
    '
    'tbClientLabel
    '
    Me.tbClientLabel.CanShrink = True
    Me.tbClientLabel.DistinctField = Nothing
    Me.tbClientLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbClientLabel.Location = CType(resources.GetObject("tbClientLabel.Location"), System.Drawing.PointF)
    Me.tbClientLabel.Name = "tbClientLabel"
    Me.tbClientLabel.OutputFormat = Nothing
    Me.tbClientLabel.Size = CType(resources.GetObject("tbClientLabel.Size"), System.Drawing.SizeF)
    Me.tbClientLabel.Text = "Client Information:"
    '
    'tbClient
    '
    Me.tbClient.CanShrink = True
    Me.tbClient.DistinctField = Nothing
    Me.tbClient.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tbClient.Location = CType(resources.GetObject("tbClient.Location"), System.Drawing.PointF)
    Me.tbClient.Name = "tbClient"
    Me.tbClient.OutputFormat = Nothing
    Me.tbClient.Size = CType(resources.GetObject("tbClient.Size"), System.Drawing.SizeF)
    Me.tbClient.Text = "[tbClient]"
    '
    'GroupFooter1
    '
    Me.GroupFooter1.Height = 0.0!
    Me.GroupFooter1.Name = "GroupFooter1"
    Me.GroupFooter1.Visible = False
    '
    'GeneralInformationPage
    '
    Me.PageSettings.Margins.Bottom = 0.0!
    Me.PageSettings.Margins.Top = 0.0!
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.ReportTitleHeader)
    Me.Sections.Add(Me.PictureHeader)
    Me.Sections.Add(Me.grpInspectionAddress)
    Me.Sections.Add(Me.grpInspectionDate)
    Me.Sections.Add(Me.grpPresentAtInspection)
    Me.Sections.Add(Me.grpClientInformation)
    Me.Sections.Add(Me.detRepresentedBy)
    Me.Sections.Add(Me.GroupFooter1)
    Me.Sections.Add(Me.grpRepresentedByFooter)
    Me.Sections.Add(Me.grpInspectionDateFooter)
    Me.Sections.Add(Me.grpInspectionAddressFooter)
    Me.Sections.Add(Me.PictureFooter)
    Me.Sections.Add(Me.ReportTitleFooter)
    Me.Sections.Add(Me.PageFooter)
    CType(Me.tbRepresentedByLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbRepresentedBy, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbInspectionAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbInspectionDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbInspectionDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbPresentAtInspectionLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbPresentAtInspection, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbClientLabel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbClient, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

#End Region

#Region "Properties"
  Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
  Private WithEvents tbReportTitle As DataDynamics.ActiveReports.TextBox
  Private WithEvents grpInspectionAddress As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents tbInspectionAddress As DataDynamics.ActiveReports.TextBox
  Private WithEvents tbInspectionDate As DataDynamics.ActiveReports.TextBox
  Private WithEvents grpInspectionDate As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
  Private WithEvents grpInspectionAddressFooter As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents grpInspectionDateFooter As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents grpRepresentedByFooter As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents tbInspectionAddressLabel As DataDynamics.ActiveReports.TextBox
  Private WithEvents tbInspectionDateLabel As DataDynamics.ActiveReports.TextBox
  Private WithEvents PictureFooter As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents detRepresentedBy As DataDynamics.ActiveReports.Detail
  Private WithEvents picCoverPicture As DataDynamics.ActiveReports.Picture
  Private WithEvents ReportTitleHeader As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents ReportTitleFooter As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents PictureHeader As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents grpPresentAtInspection As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents tbRepresentedByLabel As DataDynamics.ActiveReports.TextBox
  Private WithEvents tbPresentAtInspectionLabel As DataDynamics.ActiveReports.TextBox
  Private WithEvents tbRepresentedBy As DataDynamics.ActiveReports.TextBox
  Private WithEvents tbPresentAtInspection As DataDynamics.ActiveReports.TextBox
  Private WithEvents grpClientInformation As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents tbClientLabel As DataDynamics.ActiveReports.TextBox
  Private WithEvents tbClient As DataDynamics.ActiveReports.TextBox
  Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
#End Region

End Class
End Namespace
