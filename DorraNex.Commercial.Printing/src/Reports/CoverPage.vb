Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.DataSources

Imports BriroZo
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.ActiveReports.Reports.Enums
Imports BriroZo.ActiveReports.StringExtensions
Imports DorraNex.Common.Objects

Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.Interfaces
Imports DorraNex.Commercial.Printing.Overlays
Imports IO = System.IO

Namespace Reports

    ''' <summary>
    ''' Cover page of an inspection report, built as a binder or a report version.
    ''' </summary>
    Public Class CoverPage
        Inherits EnhancedReport

        ''' <summary>
        ''' Builds the printed cover page for an inspection, either as a binder cover or as a report
        ''' cover. InitializeComponent lays out a fixed stack of sections: each content group header
        ''' is paired with a hidden, zero-height group footer, and the ownership notice prints at
        ''' the page bottom. The constructor picks the variant and attaches the header and footer
        ''' overlays. OnReportStart then sizes and positions controls before any section prints.
        ''' Each Format handler fills its group from the Inspection, or hides the group when its
        ''' data is empty, so nothing prints with a label but no value.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    Components.Dispose()
                End If
            End If

            MyBase.Dispose(disposing)
        End Sub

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
        ''' <summary>
        ''' These group footers have zero height and are never visible; they are added in reverse
        ''' order after Detail, matching the group headers, so every header has a closing footer.
        ''' </summary>
        Private WithEvents grpDividerFooter As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents grpInspectionAddressFooter As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents grpInspectionDateFooter As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents grpRepresentedByFooter As DataDynamics.ActiveReports.GroupFooter
        ''' <summary>
        ''' Unlike the other footers, this one holds content and is set to print at the page bottom;
        ''' the binder variant hides it.
        ''' </summary>
        Private WithEvents grpOwnershipRights As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents tbOwnershipRights As DataDynamics.ActiveReports.TextBox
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

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CoverPage))
            Me.Detail = New DataDynamics.ActiveReports.Detail
            Me.picCoverPicture = New DataDynamics.ActiveReports.Picture
            Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
            Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
            Me.grpReportTitle = New DataDynamics.ActiveReports.GroupHeader
            Me.tbReportTitle = New DataDynamics.ActiveReports.TextBox
            Me.tbPreparedFor = New DataDynamics.ActiveReports.TextBox
            Me.tbPreparedForLabel = New DataDynamics.ActiveReports.TextBox
            Me.grpOwnershipRights = New DataDynamics.ActiveReports.GroupFooter
            Me.tbOwnershipRights = New DataDynamics.ActiveReports.TextBox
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
            CType(Me.tbOwnershipRights, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbInspectionAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbInspectionDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbInspectionDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbRepresentedByName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbRepresentedByLabel, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbRepresentedByCompany, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'Detail
            '
            Me.Detail.ColumnSpacing = 0.0!
            Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picCoverPicture})
            Me.Detail.Height = 0.6875!
            Me.Detail.KeepTogether = True
            Me.Detail.Name = "Detail"
            '
            'picCoverPicture
            '
            Me.picCoverPicture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picCoverPicture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picCoverPicture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picCoverPicture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picCoverPicture.Image = Nothing
            Me.picCoverPicture.ImageData = Nothing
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
            Me.tbReportTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbReportTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbReportTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbReportTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbReportTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbReportTitle.CanShrink = True
            Me.tbReportTitle.DistinctField = Nothing
            Me.tbReportTitle.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbReportTitle.ForeColor = System.Drawing.Color.DarkBlue
            Me.tbReportTitle.Location = CType(resources.GetObject("tbReportTitle.Location"), System.Drawing.PointF)
            Me.tbReportTitle.Name = "tbReportTitle"
            Me.tbReportTitle.OutputFormat = Nothing
            Me.tbReportTitle.Size = CType(resources.GetObject("tbReportTitle.Size"), System.Drawing.SizeF)
            Me.tbReportTitle.Text = "PROPERTY CONDITION REPORT"
            '
            'tbPreparedFor
            '
            Me.tbPreparedFor.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbPreparedFor.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedFor.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedFor.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedFor.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedFor.CanShrink = True
            Me.tbPreparedFor.DistinctField = Nothing
            Me.tbPreparedFor.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbPreparedFor.ForeColor = System.Drawing.Color.DarkBlue
            Me.tbPreparedFor.Location = CType(resources.GetObject("tbPreparedFor.Location"), System.Drawing.PointF)
            Me.tbPreparedFor.Name = "tbPreparedFor"
            Me.tbPreparedFor.OutputFormat = Nothing
            Me.tbPreparedFor.Size = CType(resources.GetObject("tbPreparedFor.Size"), System.Drawing.SizeF)
            Me.tbPreparedFor.Text = "[ClientName]"
            '
            'tbPreparedForLabel
            '
            Me.tbPreparedForLabel.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbPreparedForLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedForLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedForLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedForLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbPreparedForLabel.CanShrink = True
            Me.tbPreparedForLabel.DistinctField = Nothing
            Me.tbPreparedForLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbPreparedForLabel.Location = CType(resources.GetObject("tbPreparedForLabel.Location"), System.Drawing.PointF)
            Me.tbPreparedForLabel.Name = "tbPreparedForLabel"
            Me.tbPreparedForLabel.OutputFormat = Nothing
            Me.tbPreparedForLabel.Size = CType(resources.GetObject("tbPreparedForLabel.Size"), System.Drawing.SizeF)
            Me.tbPreparedForLabel.Text = "Prepared For:"
            '
            'grpOwnershipRights
            '
            Me.grpOwnershipRights.CanShrink = True
            Me.grpOwnershipRights.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbOwnershipRights})
            Me.grpOwnershipRights.Height = 0.3125!
            Me.grpOwnershipRights.Name = "grpOwnershipRights"
            Me.grpOwnershipRights.PrintAtBottom = True
            '
            'tbOwnershipRights
            '
            Me.tbOwnershipRights.Alignment = DataDynamics.ActiveReports.TextAlignment.Justify
            Me.tbOwnershipRights.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnershipRights.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnershipRights.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnershipRights.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbOwnershipRights.DistinctField = Nothing
            Me.tbOwnershipRights.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbOwnershipRights.Location = CType(resources.GetObject("tbOwnershipRights.Location"), System.Drawing.PointF)
            Me.tbOwnershipRights.Name = "tbOwnershipRights"
            Me.tbOwnershipRights.OutputFormat = Nothing
            Me.tbOwnershipRights.Size = CType(resources.GetObject("tbOwnershipRights.Size"), System.Drawing.SizeF)
            Me.tbOwnershipRights.Text = "[OwnershipRights]"
            '
            'grpDivider
            '
            Me.grpDivider.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.DividerA})
            Me.grpDivider.Height = 0.32!
            Me.grpDivider.Name = "grpDivider"
            '
            'DividerA
            '
            Me.DividerA.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.DividerA.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.DividerA.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.DividerA.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.DividerA.LineColor = System.Drawing.Color.DarkBlue
            Me.DividerA.LineWeight = 2.0!
            Me.DividerA.Name = "DividerA"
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
            Me.tbInspectionAddressLabel.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbInspectionAddressLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddressLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddressLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddressLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddressLabel.CanShrink = True
            Me.tbInspectionAddressLabel.DistinctField = Nothing
            Me.tbInspectionAddressLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbInspectionAddressLabel.Location = CType(resources.GetObject("tbInspectionAddressLabel.Location"), System.Drawing.PointF)
            Me.tbInspectionAddressLabel.Name = "tbInspectionAddressLabel"
            Me.tbInspectionAddressLabel.OutputFormat = Nothing
            Me.tbInspectionAddressLabel.Size = CType(resources.GetObject("tbInspectionAddressLabel.Size"), System.Drawing.SizeF)
            Me.tbInspectionAddressLabel.Text = "INSPECTION ADDRESS"
            '
            'tbInspectionAddress
            '
            Me.tbInspectionAddress.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbInspectionAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.CanShrink = True
            Me.tbInspectionAddress.DistinctField = Nothing
            Me.tbInspectionAddress.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbInspectionAddress.Location = CType(resources.GetObject("tbInspectionAddress.Location"), System.Drawing.PointF)
            Me.tbInspectionAddress.Name = "tbInspectionAddress"
            Me.tbInspectionAddress.OutputFormat = Nothing
            Me.tbInspectionAddress.Size = CType(resources.GetObject("tbInspectionAddress.Size"), System.Drawing.SizeF)
            Me.tbInspectionAddress.Text = "[INSPECTION ADDRESS]"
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
            Me.tbInspectionDateLabel.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbInspectionDateLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDateLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDateLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDateLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDateLabel.CanShrink = True
            Me.tbInspectionDateLabel.DistinctField = Nothing
            Me.tbInspectionDateLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbInspectionDateLabel.Location = CType(resources.GetObject("tbInspectionDateLabel.Location"), System.Drawing.PointF)
            Me.tbInspectionDateLabel.Name = "tbInspectionDateLabel"
            Me.tbInspectionDateLabel.OutputFormat = Nothing
            Me.tbInspectionDateLabel.Size = CType(resources.GetObject("tbInspectionDateLabel.Size"), System.Drawing.SizeF)
            Me.tbInspectionDateLabel.Text = "INSPECTION DATE"
            '
            'tbInspectionDate
            '
            Me.tbInspectionDate.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbInspectionDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionDate.CanShrink = True
            Me.tbInspectionDate.DistinctField = Nothing
            Me.tbInspectionDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbInspectionDate.Location = CType(resources.GetObject("tbInspectionDate.Location"), System.Drawing.PointF)
            Me.tbInspectionDate.Name = "tbInspectionDate"
            Me.tbInspectionDate.OutputFormat = Nothing
            Me.tbInspectionDate.Size = CType(resources.GetObject("tbInspectionDate.Size"), System.Drawing.SizeF)
            Me.tbInspectionDate.Text = "[INSPECTION DATE]"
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
            Me.tbRepresentedByName.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbRepresentedByName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByName.CanShrink = True
            Me.tbRepresentedByName.DistinctField = Nothing
            Me.tbRepresentedByName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbRepresentedByName.Location = CType(resources.GetObject("tbRepresentedByName.Location"), System.Drawing.PointF)
            Me.tbRepresentedByName.Name = "tbRepresentedByName"
            Me.tbRepresentedByName.OutputFormat = Nothing
            Me.tbRepresentedByName.Size = CType(resources.GetObject("tbRepresentedByName.Size"), System.Drawing.SizeF)
            Me.tbRepresentedByName.Text = "[REPRESENTED BY NAME]"
            '
            'tbRepresentedByLabel
            '
            Me.tbRepresentedByLabel.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbRepresentedByLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByLabel.CanShrink = True
            Me.tbRepresentedByLabel.DistinctField = Nothing
            Me.tbRepresentedByLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbRepresentedByLabel.Location = CType(resources.GetObject("tbRepresentedByLabel.Location"), System.Drawing.PointF)
            Me.tbRepresentedByLabel.Name = "tbRepresentedByLabel"
            Me.tbRepresentedByLabel.OutputFormat = Nothing
            Me.tbRepresentedByLabel.Size = CType(resources.GetObject("tbRepresentedByLabel.Size"), System.Drawing.SizeF)
            Me.tbRepresentedByLabel.Text = "REPRESENTED BY"
            '
            'tbRepresentedByCompany
            '
            Me.tbRepresentedByCompany.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbRepresentedByCompany.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByCompany.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByCompany.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByCompany.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbRepresentedByCompany.CanShrink = True
            Me.tbRepresentedByCompany.DistinctField = Nothing
            Me.tbRepresentedByCompany.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbRepresentedByCompany.Location = CType(resources.GetObject("tbRepresentedByCompany.Location"), System.Drawing.PointF)
            Me.tbRepresentedByCompany.Name = "tbRepresentedByCompany"
            Me.tbRepresentedByCompany.OutputFormat = Nothing
            Me.tbRepresentedByCompany.Size = CType(resources.GetObject("tbRepresentedByCompany.Size"), System.Drawing.SizeF)
            Me.tbRepresentedByCompany.Text = "[REPRESENTED BY COMPANY]"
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
            'CoverPage
            '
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
            CType(Me.picCoverPicture, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbPreparedFor, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbPreparedForLabel, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbOwnershipRights, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbInspectionAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbInspectionDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbInspectionDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbRepresentedByName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbRepresentedByLabel, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbRepresentedByCompany, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub
        ''' <summary>
        ''' Filled by TryCast in the constructor, so it is Nothing when the header overlay passed in
        ''' is some other OverlayReport type.
        ''' </summary>
        Public ReadOnly CompanyInfoHeader As CompanyInfoHeader
        Public ReadOnly Inspection As Inspection
        ''' <summary>
        ''' Read-only and fixed at construction; it decides the report name, footer height, footer
        ''' overlay and ownership notice.
        ''' </summary>
        Public ReadOnly CoverPageType As CoverPageTypeEnum

        Public Enum CoverPageTypeEnum As Integer
            BinderCoverPage = 0
            ReportCoverPage = 1
        End Enum

        ''' <summary>
        ''' Uses the default company header, and for a report cover the default CommonFooter.
        ''' </summary>
        Public Sub New(ByVal Inspection As Inspection, ByVal CoverPageType As CoverPageTypeEnum)
            ' Passes Nothing for both overlays so the main constructor substitutes its defaults.
            Me.New(Nothing, Nothing, Inspection, CoverPageType)
        End Sub

        Public Sub New(ByVal CompanyInfoHeader As OverlayReport, ByVal FooterOverlay As OverlayReport, ByVal Inspection As Inspection, ByVal CoverPageType As CoverPageTypeEnum)
            ' The base receives a generic name; the Name property is overwritten below according
            ' to the cover type.
            MyBase.New("Cover Page")

            InitializeComponent()

            ' Set after InitializeComponent so these margins replace the designer values.
            Me.PageSettings.Margins = New Margins(0.75!, 0.0!, 0.75!, 0.0!)

            ' When no header is given, a new CompanyInfoHeader is used, so the first-page header
            ' overlay is never Nothing.
            If CompanyInfoHeader Is Nothing Then CompanyInfoHeader = New CompanyInfoHeader
            Me.FirstPageHeaderOverlay = CompanyInfoHeader
            ' The overlay itself is stored untyped above, while this typed field keeps a reference
            ' only when the header really is a CompanyInfoHeader.
            Me.CompanyInfoHeader = TryCast(CompanyInfoHeader, CompanyInfoHeader)
            Me.Inspection = Inspection
            Me.CoverPageType = CoverPageType

            ' A binder cover gets a taller page footer, no footer overlay and no ownership notice.
            If CoverPageType = CoverPageTypeEnum.BinderCoverPage Then
                Me.Name = "Binder Cover Page"
                ' This replaces the designer height of 0.2916667 inch for the binder variant only.
                PageFooter.Height = 0.5!
                grpOwnershipRights.Visible = False
            Else
                Me.Name = "Report Cover Page"
                ' The report variant always ends up with a footer overlay, using CommonFooter when
                ' the caller passed none.
                If FooterOverlay Is Nothing Then FooterOverlay = New CommonFooter
                Me.FooterOverlay = FooterOverlay
                ' The notice text is set only here, so the binder version keeps the designer
                ' placeholder but hides its group.
                tbOwnershipRights.Text = "This report is the exclusive property of the Inspection Company and the client whose name appears herewith, and its use by any unauthorized persons is prohibited."
            End If

        End Sub

#Region "Required Code Per Each Report"

        ''' <summary>
        ''' The base start logic runs first; the layout steps below then adjust controls before the
        ''' first section is formatted.
        ''' </summary>
        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
            MyBase.OnReportStart(sender, e)
            ' Every text box on the page is passed here; the picture is left out because its width
            ' and position are set explicitly below.
            Me.SpanControls(tbReportTitle, tbPreparedForLabel, tbPreparedFor, tbInspectionAddressLabel, tbInspectionAddress, _
                          tbInspectionDateLabel, tbInspectionDate, tbRepresentedByLabel, tbRepresentedByName, tbRepresentedByCompany, _
                          tbOwnershipRights)

            ' Stacks the client name directly under its label with no gap above or below.
            Me.StackControls(StackInfo(tbPreparedForLabel, 0.0!, 0.0!), StackInfo(tbPreparedFor, 0.0!, 0.0!))

            With picCoverPicture
                ' This fixed width replaces the designer size; Detail_Format later uses it to
                ' compute the picture height.
                .Width = 4.5!
                ' Centers the picture in the design width, and the divider line is given the same
                ' span so both line up; with a 6.5 inch design width the left edge is 1.0.
                .Left = (DesignerWidth - .Width) / 2
                DividerA.X1 = .Left
                DividerA.X2 = .Left + .Width
            End With
        End Sub

#End Region

        ''' <summary>
        ''' Runs when the client group is formatted, before it prints, so setting Visible here
        ''' suppresses the group on the page.
        ''' </summary>
        Private Sub grpClientInfo_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpClientInfo.Format
            With tbPreparedFor

                ' With no client, or a client with an empty name, the whole group is hidden, label
                ' included; otherwise the name prints in upper case.
                If Inspection.Client Is Nothing OrElse Inspection.Client.Name.Length = 0 Then
                    grpClientInfo.Visible = False
                Else
                    ' The name prints in upper case, replacing the designer placeholder.
                    .Text = Inspection.Client.Name.ToUpper
                End If
            End With
        End Sub

        Private Sub grpInspectionAddress_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpInspectionAddress.Format
            Dim s As String

            ' The address is requested in multi-line form, so one text box can hold several
            ' address lines.
            s = Inspection.SiteAddress.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine)
            ' An empty address hides the group, so the label never prints without a value.
            If s.Length = 0 Then
                grpInspectionAddress.Visible = False
            Else
                tbInspectionAddress.Text = s
            End If
        End Sub

        Private Sub grpInspectionDate_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpInspectionDate.Format
            Dim s As String

            ' The date range is formatted as multi-line text, following the same pattern as the
            ' address group.
            s = Inspection.DateRange.FormattedString(BriroZo.Enums.LineFormatStyleEnum.MultiLine)
            ' An empty date string hides the date group and its label.
            If s.Length = 0 Then
                grpInspectionDate.Visible = False
            Else
                tbInspectionDate.Text = s
            End If
        End Sub

        Private Sub grpRepresentedBy_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpRepresentedBy.Format
            Dim bShowGroup As Boolean, s As String, sCompany As String

            ' The group starts out visible and is turned off only in the two empty cases below.
            bShowGroup = True
            If Inspection.RepresentedBy Is Nothing Then
                bShowGroup = False
            Else
                s = Inspection.RepresentedBy.Name.Trim
                sCompany = Inspection.RepresentedBy.Company.Trim
                ' Both values are trimmed first, and the group shows when either the name or the
                ' company has text.
                If s.Length = 0 AndAlso sCompany.Length = 0 Then
                    bShowGroup = False
                Else
                    ' If only one of the two values has text, the other box is given an empty
                    ' string rather than keeping its placeholder.
                    tbRepresentedByName.Text = s
                    tbRepresentedByCompany.Text = sCompany
                End If
            End If

            ' Visibility is set once here for every path, so the Nothing case and the blank-text
            ' case both hide the label too.
            grpRepresentedBy.Visible = bShowGroup
        End Sub

        Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
            ' The picture comes from a file path on the inspection, and the file is checked for
            ' existence before it is loaded.
            Dim fi As New IO.FileInfo(Inspection.CoverPictureFileName)

            If fi.Exists Then
                Dim img As Image

                ' The image is loaded through the GDI helper's in-memory cache rather than being
                ' assigned from the path.
                img = BriroZo.Utils.GDI.CacheImageFileInMemory(fi.FullName)
                With picCoverPicture
                    .Image = img
                    ' Height follows the image's aspect ratio at the fixed 4.5 inch width, so a
                    ' 800 x 600 image prints 3.375 inches tall.
                    .Height = .Width * (img.Height / img.Width)
                End With
            Else
                ' With no picture file the detail section is hidden, so no empty space is left for
                ' the picture.
                Detail.Visible = False
            End If
        End Sub
    End Class

End Namespace
