Option Strict On
Namespace Reports
Partial Public Class CoverPageReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents picCoverPicture As DataDynamics.ActiveReports.Picture
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents grpReportTitle As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbReportTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpDivider As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpInspectionAddress As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbInspectionAddress As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbInspectionDate As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpInspectionDate As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpRepresentedBy As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents grpDividerFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpInspectionAddressFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpInspectionDateFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpRepresentedByFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpOwnershipRights As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents rtbOwnershipRights As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents tbPreparedFor As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbPreparedForLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbInspectionAddressLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbInspectionDateLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbRepresentedByLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents DividerA As DataDynamics.ActiveReports.Line
    Private WithEvents tbRepresentedByName As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbRepresentedByCompany As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpClientInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpClientInfoFooter As DataDynamics.ActiveReports.GroupFooter
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not Components Is Nothing Then Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Active Reports Designer generated code"
    Private Sub InitializeComponent()
        ' NOTE: The following procedure is required by the ActiveReports Designer
        ' It can be modified using the ActiveReports Designer.
        ' Do not modify it using the code editor.
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CoverPageReport))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.picCoverPicture = New DataDynamics.ActiveReports.Picture
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.grpReportTitle = New DataDynamics.ActiveReports.GroupHeader
        Me.tbReportTitle = New DataDynamics.ActiveReports.TextBox
        Me.tbPreparedFor = New DataDynamics.ActiveReports.TextBox
        Me.tbPreparedForLabel = New DataDynamics.ActiveReports.TextBox
        Me.grpOwnershipRights = New DataDynamics.ActiveReports.GroupFooter
        Me.rtbOwnershipRights = New DataDynamics.ActiveReports.RichTextBox
        Me.grpDivider = New DataDynamics.ActiveReports.GroupHeader
        Me.DividerA = New DataDynamics.ActiveReports.Line
        Me.grpDividerFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpInspectionAddress = New DataDynamics.ActiveReports.GroupHeader
        Me.tbInspectionAddressLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbInspectionAddress = New DataDynamics.ActiveReports.TextBox
        Me.grpInspectionAddressFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpInspectionDate = New DataDynamics.ActiveReports.GroupHeader
        Me.tbInspectionDateLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbInspectionDate = New DataDynamics.ActiveReports.TextBox
        Me.grpInspectionDateFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpRepresentedBy = New DataDynamics.ActiveReports.GroupHeader
        Me.tbRepresentedByName = New DataDynamics.ActiveReports.TextBox
        Me.tbRepresentedByLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbRepresentedByCompany = New DataDynamics.ActiveReports.TextBox
        Me.grpRepresentedByFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpClientInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.grpClientInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.picCoverPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPreparedFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPreparedForLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectionAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectionDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRepresentedByName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRepresentedByLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRepresentedByCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picCoverPicture})
        Me.Detail.Height = 1.5!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'picCoverPicture
        '
        Me.picCoverPicture.Border.BottomColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Border.LeftColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Border.RightColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Border.TopColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Height = 1.0!
        Me.picCoverPicture.Image = Nothing
        Me.picCoverPicture.ImageData = Nothing
        Me.picCoverPicture.Left = 1.0!
        Me.picCoverPicture.LineColor = System.Drawing.Color.DarkBlue
        Me.picCoverPicture.LineStyle = DataDynamics.ActiveReports.LineStyle.Solid
        Me.picCoverPicture.LineWeight = 4.0!
        Me.picCoverPicture.Name = "picCoverPicture"
        Me.picCoverPicture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.picCoverPicture.Top = 0.1875!
        Me.picCoverPicture.Width = 2.0!
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.2916667!
        Me.PageFooter.Name = "PageFooter"
        '
        'grpReportTitle
        '
        Me.grpReportTitle.CanShrink = True
        Me.grpReportTitle.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbReportTitle})
        Me.grpReportTitle.Height = 0.5104167!
        Me.grpReportTitle.Name = "grpReportTitle"
        '
        'tbReportTitle
        '
        Me.tbReportTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.Border.RightColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.Border.TopColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.CanShrink = True
        Me.tbReportTitle.Height = 0.375!
        Me.tbReportTitle.Left = 0.0!
        Me.tbReportTitle.Name = "tbReportTitle"
        Me.tbReportTitle.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font-" & _
            "size: 18pt; "
        Me.tbReportTitle.Text = "[tbReportTitle]"
        Me.tbReportTitle.Top = 0.0!
        Me.tbReportTitle.Width = 4.0!
        '
        'tbPreparedFor
        '
        Me.tbPreparedFor.Border.BottomColor = System.Drawing.Color.Black
        Me.tbPreparedFor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedFor.Border.LeftColor = System.Drawing.Color.Black
        Me.tbPreparedFor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedFor.Border.RightColor = System.Drawing.Color.Black
        Me.tbPreparedFor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedFor.Border.TopColor = System.Drawing.Color.Black
        Me.tbPreparedFor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedFor.CanShrink = True
        Me.tbPreparedFor.Height = 0.25!
        Me.tbPreparedFor.Left = 0.0!
        Me.tbPreparedFor.Name = "tbPreparedFor"
        Me.tbPreparedFor.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font-" & _
            "size: 15.75pt; "
        Me.tbPreparedFor.Text = "[ClientName]"
        Me.tbPreparedFor.Top = 0.3125!
        Me.tbPreparedFor.Width = 4.0!
        '
        'tbPreparedForLabel
        '
        Me.tbPreparedForLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbPreparedForLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedForLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbPreparedForLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedForLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbPreparedForLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedForLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbPreparedForLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPreparedForLabel.CanShrink = True
        Me.tbPreparedForLabel.Height = 0.2!
        Me.tbPreparedForLabel.Left = 0.0!
        Me.tbPreparedForLabel.Name = "tbPreparedForLabel"
        Me.tbPreparedForLabel.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 11.25pt; "
        Me.tbPreparedForLabel.Text = "Prepared For:"
        Me.tbPreparedForLabel.Top = 0.05!
        Me.tbPreparedForLabel.Width = 4.0!
        '
        'grpOwnershipRights
        '
        Me.grpOwnershipRights.CanShrink = True
        Me.grpOwnershipRights.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbOwnershipRights})
        Me.grpOwnershipRights.Height = 0.3125!
        Me.grpOwnershipRights.Name = "grpOwnershipRights"
        Me.grpOwnershipRights.PrintAtBottom = True
        '
        'rtbOwnershipRights
        '
        Me.rtbOwnershipRights.AutoReplaceFields = True
        Me.rtbOwnershipRights.BackColor = System.Drawing.Color.Transparent
        Me.rtbOwnershipRights.Border.BottomColor = System.Drawing.Color.Black
        Me.rtbOwnershipRights.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbOwnershipRights.Border.LeftColor = System.Drawing.Color.Black
        Me.rtbOwnershipRights.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbOwnershipRights.Border.RightColor = System.Drawing.Color.Black
        Me.rtbOwnershipRights.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbOwnershipRights.Border.TopColor = System.Drawing.Color.Black
        Me.rtbOwnershipRights.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbOwnershipRights.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbOwnershipRights.ForeColor = System.Drawing.Color.Black
        Me.rtbOwnershipRights.Height = 0.1875!
        Me.rtbOwnershipRights.Left = 0.0!
        Me.rtbOwnershipRights.Name = "rtbOwnershipRights"
        Me.rtbOwnershipRights.RTF = resources.GetString("rtbOwnershipRights.RTF")
        Me.rtbOwnershipRights.Top = 0.125!
        Me.rtbOwnershipRights.Width = 4.0!
        '
        'grpDivider
        '
        Me.grpDivider.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.DividerA})
        Me.grpDivider.Height = 0.32!
        Me.grpDivider.Name = "grpDivider"
        '
        'DividerA
        '
        Me.DividerA.Border.BottomColor = System.Drawing.Color.Black
        Me.DividerA.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DividerA.Border.LeftColor = System.Drawing.Color.Black
        Me.DividerA.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DividerA.Border.RightColor = System.Drawing.Color.Black
        Me.DividerA.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DividerA.Border.TopColor = System.Drawing.Color.Black
        Me.DividerA.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.DividerA.Height = 0.0!
        Me.DividerA.Left = 1.0!
        Me.DividerA.LineColor = System.Drawing.Color.DarkBlue
        Me.DividerA.LineWeight = 2.0!
        Me.DividerA.Name = "DividerA"
        Me.DividerA.Top = 0.16!
        Me.DividerA.Width = 2.0!
        Me.DividerA.X1 = 1.0!
        Me.DividerA.X2 = 3.0!
        Me.DividerA.Y1 = 0.16!
        Me.DividerA.Y2 = 0.16!
        '
        'grpDividerFooter
        '
        Me.grpDividerFooter.Height = 0.0!
        Me.grpDividerFooter.Name = "grpDividerFooter"
        Me.grpDividerFooter.Visible = False
        '
        'grpInspectionAddress
        '
        Me.grpInspectionAddress.CanShrink = True
        Me.grpInspectionAddress.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbInspectionAddressLabel, Me.tbInspectionAddress})
        Me.grpInspectionAddress.Height = 0.4893782!
        Me.grpInspectionAddress.Name = "grpInspectionAddress"
        '
        'tbInspectionAddressLabel
        '
        Me.tbInspectionAddressLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbInspectionAddressLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddressLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbInspectionAddressLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddressLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbInspectionAddressLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddressLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbInspectionAddressLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddressLabel.CanShrink = True
        Me.tbInspectionAddressLabel.Height = 0.2194282!
        Me.tbInspectionAddressLabel.Left = 0.0!
        Me.tbInspectionAddressLabel.Name = "tbInspectionAddressLabel"
        Me.tbInspectionAddressLabel.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; "
        Me.tbInspectionAddressLabel.Text = "INSPECTION ADDRESS"
        Me.tbInspectionAddressLabel.Top = 0.0625!
        Me.tbInspectionAddressLabel.Width = 4.0!
        '
        'tbInspectionAddress
        '
        Me.tbInspectionAddress.Border.BottomColor = System.Drawing.Color.Black
        Me.tbInspectionAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddress.Border.LeftColor = System.Drawing.Color.Black
        Me.tbInspectionAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddress.Border.RightColor = System.Drawing.Color.Black
        Me.tbInspectionAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddress.Border.TopColor = System.Drawing.Color.Black
        Me.tbInspectionAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionAddress.CanShrink = True
        Me.tbInspectionAddress.Height = 0.20745!
        Me.tbInspectionAddress.Left = 0.0!
        Me.tbInspectionAddress.Name = "tbInspectionAddress"
        Me.tbInspectionAddress.Style = "ddo-char-set: 0; text-align: center; font-size: 11.25pt; "
        Me.tbInspectionAddress.Text = "[INSPECTION ADDRESS]"
        Me.tbInspectionAddress.Top = 0.2819282!
        Me.tbInspectionAddress.Width = 4.0!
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
        Me.grpInspectionDate.Height = 0.4893782!
        Me.grpInspectionDate.Name = "grpInspectionDate"
        '
        'tbInspectionDateLabel
        '
        Me.tbInspectionDateLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbInspectionDateLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDateLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbInspectionDateLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDateLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbInspectionDateLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDateLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbInspectionDateLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDateLabel.CanShrink = True
        Me.tbInspectionDateLabel.Height = 0.2194282!
        Me.tbInspectionDateLabel.Left = 0.0!
        Me.tbInspectionDateLabel.Name = "tbInspectionDateLabel"
        Me.tbInspectionDateLabel.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; "
        Me.tbInspectionDateLabel.Text = "INSPECTION DATE"
        Me.tbInspectionDateLabel.Top = 0.0625!
        Me.tbInspectionDateLabel.Width = 4.0!
        '
        'tbInspectionDate
        '
        Me.tbInspectionDate.Border.BottomColor = System.Drawing.Color.Black
        Me.tbInspectionDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDate.Border.LeftColor = System.Drawing.Color.Black
        Me.tbInspectionDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDate.Border.RightColor = System.Drawing.Color.Black
        Me.tbInspectionDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDate.Border.TopColor = System.Drawing.Color.Black
        Me.tbInspectionDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDate.CanShrink = True
        Me.tbInspectionDate.Height = 0.20745!
        Me.tbInspectionDate.Left = 0.0!
        Me.tbInspectionDate.Name = "tbInspectionDate"
        Me.tbInspectionDate.Style = "ddo-char-set: 0; text-align: center; font-size: 11.25pt; "
        Me.tbInspectionDate.Text = "[INSPECTION DATE]"
        Me.tbInspectionDate.Top = 0.2819282!
        Me.tbInspectionDate.Width = 4.0!
        '
        'grpInspectionDateFooter
        '
        Me.grpInspectionDateFooter.Height = 0.0!
        Me.grpInspectionDateFooter.Name = "grpInspectionDateFooter"
        Me.grpInspectionDateFooter.Visible = False
        '
        'grpRepresentedBy
        '
        Me.grpRepresentedBy.CanShrink = True
        Me.grpRepresentedBy.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbRepresentedByName, Me.tbRepresentedByLabel, Me.tbRepresentedByCompany})
        Me.grpRepresentedBy.Height = 0.7143282!
        Me.grpRepresentedBy.Name = "grpRepresentedBy"
        '
        'tbRepresentedByName
        '
        Me.tbRepresentedByName.Border.BottomColor = System.Drawing.Color.Black
        Me.tbRepresentedByName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByName.Border.LeftColor = System.Drawing.Color.Black
        Me.tbRepresentedByName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByName.Border.RightColor = System.Drawing.Color.Black
        Me.tbRepresentedByName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByName.Border.TopColor = System.Drawing.Color.Black
        Me.tbRepresentedByName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByName.CanShrink = True
        Me.tbRepresentedByName.Height = 0.20745!
        Me.tbRepresentedByName.Left = 0.0!
        Me.tbRepresentedByName.Name = "tbRepresentedByName"
        Me.tbRepresentedByName.Style = "ddo-char-set: 0; text-align: center; font-size: 11.25pt; "
        Me.tbRepresentedByName.Text = "[REPRESENTED BY NAME]"
        Me.tbRepresentedByName.Top = 0.2894282!
        Me.tbRepresentedByName.Width = 4.0!
        '
        'tbRepresentedByLabel
        '
        Me.tbRepresentedByLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbRepresentedByLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbRepresentedByLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbRepresentedByLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbRepresentedByLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByLabel.CanShrink = True
        Me.tbRepresentedByLabel.Height = 0.2194282!
        Me.tbRepresentedByLabel.Left = 0.0!
        Me.tbRepresentedByLabel.Name = "tbRepresentedByLabel"
        Me.tbRepresentedByLabel.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; "
        Me.tbRepresentedByLabel.Text = "REPRESENTED BY"
        Me.tbRepresentedByLabel.Top = 0.0625!
        Me.tbRepresentedByLabel.Width = 4.0!
        '
        'tbRepresentedByCompany
        '
        Me.tbRepresentedByCompany.Border.BottomColor = System.Drawing.Color.Black
        Me.tbRepresentedByCompany.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByCompany.Border.LeftColor = System.Drawing.Color.Black
        Me.tbRepresentedByCompany.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByCompany.Border.RightColor = System.Drawing.Color.Black
        Me.tbRepresentedByCompany.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByCompany.Border.TopColor = System.Drawing.Color.Black
        Me.tbRepresentedByCompany.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbRepresentedByCompany.CanShrink = True
        Me.tbRepresentedByCompany.Height = 0.20745!
        Me.tbRepresentedByCompany.Left = 0.0!
        Me.tbRepresentedByCompany.Name = "tbRepresentedByCompany"
        Me.tbRepresentedByCompany.Style = "ddo-char-set: 0; text-align: center; font-size: 11.25pt; "
        Me.tbRepresentedByCompany.Text = "[REPRESENTED BY COMPANY]"
        Me.tbRepresentedByCompany.Top = 0.5068781!
        Me.tbRepresentedByCompany.Width = 4.0!
        '
        'grpRepresentedByFooter
        '
        Me.grpRepresentedByFooter.Height = 0.0!
        Me.grpRepresentedByFooter.Name = "grpRepresentedByFooter"
        Me.grpRepresentedByFooter.Visible = False
        '
        'grpClientInfo
        '
        Me.grpClientInfo.CanShrink = True
        Me.grpClientInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbPreparedFor, Me.tbPreparedForLabel})
        Me.grpClientInfo.Height = 0.65625!
        Me.grpClientInfo.Name = "grpClientInfo"
        '
        'grpClientInfoFooter
        '
        Me.grpClientInfoFooter.Height = 0.0!
        Me.grpClientInfoFooter.Name = "grpClientInfoFooter"
        Me.grpClientInfoFooter.Visible = False
        '
        'CoverPageReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.458333!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.grpReportTitle)
        Me.Sections.Add(Me.grpClientInfo)
        Me.Sections.Add(Me.grpDivider)
        Me.Sections.Add(Me.grpInspectionAddress)
        Me.Sections.Add(Me.grpInspectionDate)
        Me.Sections.Add(Me.grpRepresentedBy)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.grpRepresentedByFooter)
        Me.Sections.Add(Me.grpInspectionDateFooter)
        Me.Sections.Add(Me.grpInspectionAddressFooter)
        Me.Sections.Add(Me.grpDividerFooter)
        Me.Sections.Add(Me.grpClientInfoFooter)
        Me.Sections.Add(Me.grpOwnershipRights)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal" & _
                    "; font-s" & _
                    "ize: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-styl" & _
                    "e: italic; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.picCoverPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPreparedFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPreparedForLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectionAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectionDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRepresentedByName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRepresentedByLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRepresentedByCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
End Namespace
