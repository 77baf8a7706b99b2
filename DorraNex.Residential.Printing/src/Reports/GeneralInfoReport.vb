Imports DorraNex.Common
Imports DorraNex.Common.Printing
Imports DorraNex.Common.Printing.Formatting
Imports DorraNex.Common.Printing.Formatting.DAL
Imports DorraNex.Residential.DAL
Imports BriroZo
Imports BriroZo.ActiveReports
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.Enums
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace Reports
''' <summary>
''' This section prints the general information of one inspection. Each group is shown only when it
''' has data: title, cover picture, contacts, address, the four detail lists, general comments and
''' the disclaimer.
''' </summary>
Public Class GeneralInfoReport
    Inherits EnhancedReport

    ''' <summary>
    ''' Every print format lookup in this report uses this group name.
    ''' </summary>
    Private Const c_PrintFormatGroupName As String = "GeneralInformation"

    ''' <summary>
    ''' Set once in the constructor and read throughout the report: it supplies the inspection, the
    ''' format options looked up in OnReportStart and the disclaimer text used by FormatDisclaimer.
    ''' </summary>
    Public ReadOnly PrintOptions As Options.PrintOptions
    ''' <summary>
    ''' This is the same row as PrintOptions.Inspection, kept as a shortcut. Every Format and Prep
    ''' method reads its fields.
    ''' </summary>
    Public ReadOnly Inspection As InspectionAccess.InspectionsRow
    ''' <summary>
    ''' Loaded in OnReportStart and shared with NVR_ValueFormat by all four name/value subreports
    ''' through ApplySubReportFormatting, so one format row styles every detail list in this report.
    ''' </summary>
    Dim NVR_NameFormat As PrintFormattingAccess.PrintFormatObjectsRow
    Dim NVR_ValueFormat As PrintFormattingAccess.PrintFormatObjectsRow
    ''' <summary>
    ''' This is created only in PrepContactsReport, and only when some contact should print, so it
    ''' stays Nothing otherwise. OnReportEnd disposes it and detaches it from srvContacts.
    ''' </summary>
    Dim srContacts As ContactsReport
    ''' <summary>
    ''' These four subreports are created anew on each OnReportStart. An empty one is unlinked from
    ''' its SubReport control but still kept in its field, so OnReportEnd can dispose all four
    ''' unconditionally.
    ''' </summary>
    Dim srInspectionDetails As NameValuePairsReport
    Dim srConstructionDetails As NameValuePairsReport
    Dim srStructuralDetails As NameValuePairsReport
    Dim srWeatherConditions As NameValuePairsReport

    ''' <summary>
    ''' Only Components is released here. The subreports and their documents are released in
    ''' OnReportEnd after each run, not at disposal.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            'Free other state (managed objects).
            If (Not Me.Components Is Nothing) Then
                Me.Components.Dispose()
            End If
        End If

        'Call Dispose on your base class.
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents tbReportTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpInspectionAddress As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbBuildingAddress As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpInspectionAddressFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpStructuralInfoFooter As DataDynamics.ActiveReports.GroupFooter
    ''' <summary>
    ''' It is added to Sections after the detail band and grpCommentsFooter, so the disclaimer
    ''' prints after all general comment rows.
    ''' </summary>
    Private WithEvents grpDisclaimerFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbBuildingAddressLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents PictureFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents picCoverPicture As DataDynamics.ActiveReports.Picture
    Private WithEvents ReportTitleHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents ReportTitleFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PictureHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbCoverPicture As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbWeatherLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpStructuralInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents srvStructuralDetails As DataDynamics.ActiveReports.SubReport
    Private WithEvents tbStructuralDetailsLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents srvWeatherConditions As DataDynamics.ActiveReports.SubReport
    Private WithEvents grpWeatherInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbComments As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpConstructionInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpConstructionInfoFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents srvConstructionDetails As DataDynamics.ActiveReports.SubReport
    Private WithEvents tbConstructionDetailsLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpComments As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpCommentsFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents rtbDisclaimer As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents rtbGeneralComments As DataDynamics.ActiveReports.RichTextBox
    ''' <summary>
    ''' This band repeats once for each row of DataSource, meaning once per general comment. It is
    ''' hidden as designed, and only the constructor turns it on, when comments exist.
    ''' </summary>
    Private WithEvents ThisDetail As DataDynamics.ActiveReports.Detail

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GeneralInfoReport))
        Me.ThisDetail = New DataDynamics.ActiveReports.Detail
        Me.rtbGeneralComments = New DataDynamics.ActiveReports.RichTextBox
        Me.lblDataRow = New DataDynamics.ActiveReports.Label
        Me.rtbDisclaimer = New DataDynamics.ActiveReports.RichTextBox
        Me.tbComments = New DataDynamics.ActiveReports.TextBox
        Me.picCoverPicture = New DataDynamics.ActiveReports.Picture
        Me.ReportTitleHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbReportTitle = New DataDynamics.ActiveReports.TextBox
        Me.ReportTitleFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.PictureHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbCoverPicture = New DataDynamics.ActiveReports.TextBox
        Me.PictureFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpInspectionAddress = New DataDynamics.ActiveReports.GroupHeader
        Me.tbBuildingAddressLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbBuildingAddress = New DataDynamics.ActiveReports.TextBox
        Me.grpInspectionAddressFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpStructuralInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.srvStructuralDetails = New DataDynamics.ActiveReports.SubReport
        Me.tbStructuralDetailsLabel = New DataDynamics.ActiveReports.TextBox
        Me.grpStructuralInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpWeatherInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.tbWeatherLabel = New DataDynamics.ActiveReports.TextBox
        Me.srvWeatherConditions = New DataDynamics.ActiveReports.SubReport
        Me.grpDisclaimerFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpConstructionInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.srvConstructionDetails = New DataDynamics.ActiveReports.SubReport
        Me.tbConstructionDetailsLabel = New DataDynamics.ActiveReports.TextBox
        Me.grpConstructionInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpComments = New DataDynamics.ActiveReports.GroupHeader
        Me.grpCommentsFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.grpInspectionDetails = New DataDynamics.ActiveReports.GroupHeader
        Me.srvInspectionDetails = New DataDynamics.ActiveReports.SubReport
        Me.tbInspectionDetails = New DataDynamics.ActiveReports.TextBox
        Me.grpMiscInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpContacts = New DataDynamics.ActiveReports.GroupHeader
        Me.srvContacts = New DataDynamics.ActiveReports.SubReport
        Me.tbContactsLabel = New DataDynamics.ActiveReports.TextBox
        Me.grpContactsFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.lblDataRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbComments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCoverPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCoverPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStructuralDetailsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWeatherLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbConstructionDetailsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectionDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbContactsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ThisDetail
        '
        Me.ThisDetail.CanShrink = True
        Me.ThisDetail.ColumnSpacing = 0.0!
        Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbGeneralComments, Me.lblDataRow})
        Me.ThisDetail.Height = 0.84375!
        Me.ThisDetail.Name = "ThisDetail"
        Me.ThisDetail.Visible = False
        '
        'rtbGeneralComments
        '
        Me.rtbGeneralComments.AutoReplaceFields = True
        Me.rtbGeneralComments.BackColor = System.Drawing.Color.Transparent
        Me.rtbGeneralComments.Border.BottomColor = System.Drawing.Color.Black
        Me.rtbGeneralComments.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbGeneralComments.Border.LeftColor = System.Drawing.Color.Black
        Me.rtbGeneralComments.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbGeneralComments.Border.RightColor = System.Drawing.Color.Black
        Me.rtbGeneralComments.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbGeneralComments.Border.TopColor = System.Drawing.Color.Black
        Me.rtbGeneralComments.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbGeneralComments.CanShrink = True
        Me.rtbGeneralComments.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbGeneralComments.ForeColor = System.Drawing.Color.Black
        Me.rtbGeneralComments.Height = 0.25!
        Me.rtbGeneralComments.Left = 0.15!
        Me.rtbGeneralComments.Name = "rtbGeneralComments"
        Me.rtbGeneralComments.RTF = Resources.GetString("rtbGeneralComments.RTF")
        Me.rtbGeneralComments.Top = 0.08!
        Me.rtbGeneralComments.Width = 2.5!
        '
        'lblDataRow
        '
        Me.lblDataRow.Border.BottomColor = System.Drawing.Color.Black
        Me.lblDataRow.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDataRow.Border.LeftColor = System.Drawing.Color.Black
        Me.lblDataRow.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDataRow.Border.RightColor = System.Drawing.Color.Black
        Me.lblDataRow.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDataRow.Border.TopColor = System.Drawing.Color.Black
        Me.lblDataRow.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblDataRow.DataField = "DataRow"
        Me.lblDataRow.Height = 0.25!
        Me.lblDataRow.HyperLink = Nothing
        Me.lblDataRow.Left = 0.0!
        Me.lblDataRow.Name = "lblDataRow"
        Me.lblDataRow.Style = "color: Fuchsia; font-size: 8pt; "
        Me.lblDataRow.Text = "[DataRow]"
        Me.lblDataRow.Top = 0.4375!
        Me.lblDataRow.Visible = False
        Me.lblDataRow.Width = 0.9375!
        '
        'rtbDisclaimer
        '
        Me.rtbDisclaimer.AutoReplaceFields = True
        Me.rtbDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.rtbDisclaimer.Border.BottomColor = System.Drawing.Color.Black
        Me.rtbDisclaimer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbDisclaimer.Border.LeftColor = System.Drawing.Color.Black
        Me.rtbDisclaimer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbDisclaimer.Border.RightColor = System.Drawing.Color.Black
        Me.rtbDisclaimer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbDisclaimer.Border.TopColor = System.Drawing.Color.Black
        Me.rtbDisclaimer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbDisclaimer.CanShrink = True
        Me.rtbDisclaimer.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbDisclaimer.ForeColor = System.Drawing.Color.Black
        Me.rtbDisclaimer.Height = 0.25!
        Me.rtbDisclaimer.Left = 0.0!
        Me.rtbDisclaimer.Name = "rtbDisclaimer"
        Me.rtbDisclaimer.RTF = Resources.GetString("rtbDisclaimer.RTF")
        Me.rtbDisclaimer.Top = 0.25!
        Me.rtbDisclaimer.Width = 4.0!
        '
        'tbComments
        '
        Me.tbComments.Border.BottomColor = System.Drawing.Color.Black
        Me.tbComments.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbComments.Border.LeftColor = System.Drawing.Color.Black
        Me.tbComments.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbComments.Border.RightColor = System.Drawing.Color.Black
        Me.tbComments.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbComments.Border.TopColor = System.Drawing.Color.Black
        Me.tbComments.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbComments.CanShrink = True
        Me.tbComments.Height = 0.25!
        Me.tbComments.Left = 0.0!
        Me.tbComments.Name = "tbComments"
        Me.tbComments.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbComments.Text = "General Comments:"
        Me.tbComments.Top = 0.2!
        Me.tbComments.Width = 1.5!
        '
        'picCoverPicture
        '
        Me.picCoverPicture.BackColor = System.Drawing.Color.MidnightBlue
        Me.picCoverPicture.Border.BottomColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Border.LeftColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Border.RightColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Border.TopColor = System.Drawing.Color.Black
        Me.picCoverPicture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCoverPicture.Height = 0.25!
        Me.picCoverPicture.Image = Nothing
        Me.picCoverPicture.ImageData = Nothing
        Me.picCoverPicture.Left = 1.5!
        Me.picCoverPicture.LineColor = System.Drawing.Color.MidnightBlue
        Me.picCoverPicture.LineStyle = DataDynamics.ActiveReports.LineStyle.Solid
        Me.picCoverPicture.LineWeight = 4.0!
        Me.picCoverPicture.Name = "picCoverPicture"
        Me.picCoverPicture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.picCoverPicture.Top = 0.2!
        Me.picCoverPicture.Width = 2.5!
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
        Me.tbReportTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.Border.RightColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.Border.TopColor = System.Drawing.Color.Black
        Me.tbReportTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportTitle.CanShrink = True
        Me.tbReportTitle.Height = 0.25!
        Me.tbReportTitle.Left = 0.0!
        Me.tbReportTitle.Name = "tbReportTitle"
        Me.tbReportTitle.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font-" & _
            "size: 14.25pt; "
        Me.tbReportTitle.Text = "[tbReportTitle]"
        Me.tbReportTitle.Top = 0.0!
        Me.tbReportTitle.Width = 4.0!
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
        Me.PictureHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picCoverPicture, Me.tbCoverPicture})
        Me.PictureHeader.Height = 0.8541667!
        Me.PictureHeader.Name = "PictureHeader"
        '
        'tbCoverPicture
        '
        Me.tbCoverPicture.Border.BottomColor = System.Drawing.Color.Black
        Me.tbCoverPicture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCoverPicture.Border.LeftColor = System.Drawing.Color.Black
        Me.tbCoverPicture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCoverPicture.Border.RightColor = System.Drawing.Color.Black
        Me.tbCoverPicture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCoverPicture.Border.TopColor = System.Drawing.Color.Black
        Me.tbCoverPicture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCoverPicture.CanShrink = True
        Me.tbCoverPicture.Height = 0.25!
        Me.tbCoverPicture.Left = 0.0!
        Me.tbCoverPicture.Name = "tbCoverPicture"
        Me.tbCoverPicture.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbCoverPicture.Text = "Cover Picture:"
        Me.tbCoverPicture.Top = 0.2!
        Me.tbCoverPicture.Width = 1.5!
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
        Me.grpInspectionAddress.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbBuildingAddressLabel, Me.tbBuildingAddress})
        Me.grpInspectionAddress.Height = 0.8229167!
        Me.grpInspectionAddress.Name = "grpInspectionAddress"
        '
        'tbBuildingAddressLabel
        '
        Me.tbBuildingAddressLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbBuildingAddressLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddressLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbBuildingAddressLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddressLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbBuildingAddressLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddressLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbBuildingAddressLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddressLabel.CanShrink = True
        Me.tbBuildingAddressLabel.Height = 0.25!
        Me.tbBuildingAddressLabel.Left = 0.0!
        Me.tbBuildingAddressLabel.Name = "tbBuildingAddressLabel"
        Me.tbBuildingAddressLabel.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbBuildingAddressLabel.Text = "Inspection Address:"
        Me.tbBuildingAddressLabel.Top = 0.2!
        Me.tbBuildingAddressLabel.Width = 1.5!
        '
        'tbBuildingAddress
        '
        Me.tbBuildingAddress.Border.BottomColor = System.Drawing.Color.Black
        Me.tbBuildingAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddress.Border.LeftColor = System.Drawing.Color.Black
        Me.tbBuildingAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddress.Border.RightColor = System.Drawing.Color.Black
        Me.tbBuildingAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddress.Border.TopColor = System.Drawing.Color.Black
        Me.tbBuildingAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbBuildingAddress.CanShrink = True
        Me.tbBuildingAddress.Height = 0.25!
        Me.tbBuildingAddress.Left = 1.5!
        Me.tbBuildingAddress.Name = "tbBuildingAddress"
        Me.tbBuildingAddress.Style = "ddo-char-set: 0; font-size: 9.75pt; "
        Me.tbBuildingAddress.Text = "[tbBuildingAddress]"
        Me.tbBuildingAddress.Top = 0.2!
        Me.tbBuildingAddress.Width = 2.5!
        '
        'grpInspectionAddressFooter
        '
        Me.grpInspectionAddressFooter.Height = 0.0!
        Me.grpInspectionAddressFooter.Name = "grpInspectionAddressFooter"
        Me.grpInspectionAddressFooter.Visible = False
        '
        'grpStructuralInfo
        '
        Me.grpStructuralInfo.CanShrink = True
        Me.grpStructuralInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvStructuralDetails, Me.tbStructuralDetailsLabel})
        Me.grpStructuralInfo.Height = 0.65625!
        Me.grpStructuralInfo.KeepTogether = True
        Me.grpStructuralInfo.Name = "grpStructuralInfo"
        '
        'srvStructuralDetails
        '
        Me.srvStructuralDetails.Border.BottomColor = System.Drawing.Color.Black
        Me.srvStructuralDetails.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralDetails.Border.LeftColor = System.Drawing.Color.Black
        Me.srvStructuralDetails.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralDetails.Border.RightColor = System.Drawing.Color.Black
        Me.srvStructuralDetails.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralDetails.Border.TopColor = System.Drawing.Color.Black
        Me.srvStructuralDetails.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralDetails.CloseBorder = False
        Me.srvStructuralDetails.Height = 0.25!
        Me.srvStructuralDetails.Left = 1.5!
        Me.srvStructuralDetails.Name = "srvStructuralDetails"
        Me.srvStructuralDetails.Report = Nothing
        Me.srvStructuralDetails.ReportName = "SubReport1"
        Me.srvStructuralDetails.Top = 0.2!
        Me.srvStructuralDetails.Width = 2.5!
        '
        'tbStructuralDetailsLabel
        '
        Me.tbStructuralDetailsLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbStructuralDetailsLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbStructuralDetailsLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbStructuralDetailsLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbStructuralDetailsLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbStructuralDetailsLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbStructuralDetailsLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbStructuralDetailsLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbStructuralDetailsLabel.CanShrink = True
        Me.tbStructuralDetailsLabel.Height = 0.25!
        Me.tbStructuralDetailsLabel.Left = 0.0!
        Me.tbStructuralDetailsLabel.Name = "tbStructuralDetailsLabel"
        Me.tbStructuralDetailsLabel.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbStructuralDetailsLabel.Text = "Structural Details:"
        Me.tbStructuralDetailsLabel.Top = 0.2!
        Me.tbStructuralDetailsLabel.Width = 1.5!
        '
        'grpStructuralInfoFooter
        '
        Me.grpStructuralInfoFooter.Height = 0.0!
        Me.grpStructuralInfoFooter.Name = "grpStructuralInfoFooter"
        Me.grpStructuralInfoFooter.Visible = False
        '
        'grpWeatherInfo
        '
        Me.grpWeatherInfo.CanShrink = True
        Me.grpWeatherInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbWeatherLabel, Me.srvWeatherConditions})
        Me.grpWeatherInfo.Height = 0.7143282!
        Me.grpWeatherInfo.KeepTogether = True
        Me.grpWeatherInfo.Name = "grpWeatherInfo"
        '
        'tbWeatherLabel
        '
        Me.tbWeatherLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbWeatherLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbWeatherLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbWeatherLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbWeatherLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbWeatherLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbWeatherLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbWeatherLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbWeatherLabel.CanShrink = True
        Me.tbWeatherLabel.Height = 0.25!
        Me.tbWeatherLabel.Left = 0.0!
        Me.tbWeatherLabel.Name = "tbWeatherLabel"
        Me.tbWeatherLabel.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbWeatherLabel.Text = "Weather Conditions:"
        Me.tbWeatherLabel.Top = 0.2!
        Me.tbWeatherLabel.Width = 1.5!
        '
        'srvWeatherConditions
        '
        Me.srvWeatherConditions.Border.BottomColor = System.Drawing.Color.Black
        Me.srvWeatherConditions.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherConditions.Border.LeftColor = System.Drawing.Color.Black
        Me.srvWeatherConditions.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherConditions.Border.RightColor = System.Drawing.Color.Black
        Me.srvWeatherConditions.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherConditions.Border.TopColor = System.Drawing.Color.Black
        Me.srvWeatherConditions.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherConditions.CloseBorder = False
        Me.srvWeatherConditions.Height = 0.25!
        Me.srvWeatherConditions.Left = 1.5!
        Me.srvWeatherConditions.Name = "srvWeatherConditions"
        Me.srvWeatherConditions.Report = Nothing
        Me.srvWeatherConditions.ReportName = "SubReport1"
        Me.srvWeatherConditions.Top = 0.2!
        Me.srvWeatherConditions.Width = 2.5!
        '
        'grpDisclaimerFooter
        '
        Me.grpDisclaimerFooter.CanShrink = True
        Me.grpDisclaimerFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbDisclaimer})
        Me.grpDisclaimerFooter.Height = 0.78125!
        Me.grpDisclaimerFooter.Name = "grpDisclaimerFooter"
        '
        'grpConstructionInfo
        '
        Me.grpConstructionInfo.CanShrink = True
        Me.grpConstructionInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvConstructionDetails, Me.tbConstructionDetailsLabel})
        Me.grpConstructionInfo.Height = 0.75!
        Me.grpConstructionInfo.KeepTogether = True
        Me.grpConstructionInfo.Name = "grpConstructionInfo"
        '
        'srvConstructionDetails
        '
        Me.srvConstructionDetails.Border.BottomColor = System.Drawing.Color.Black
        Me.srvConstructionDetails.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvConstructionDetails.Border.LeftColor = System.Drawing.Color.Black
        Me.srvConstructionDetails.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvConstructionDetails.Border.RightColor = System.Drawing.Color.Black
        Me.srvConstructionDetails.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvConstructionDetails.Border.TopColor = System.Drawing.Color.Black
        Me.srvConstructionDetails.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvConstructionDetails.CloseBorder = False
        Me.srvConstructionDetails.Height = 0.25!
        Me.srvConstructionDetails.Left = 1.5!
        Me.srvConstructionDetails.Name = "srvConstructionDetails"
        Me.srvConstructionDetails.Report = Nothing
        Me.srvConstructionDetails.ReportName = "SubReport1"
        Me.srvConstructionDetails.Top = 0.2!
        Me.srvConstructionDetails.Width = 2.5!
        '
        'tbConstructionDetailsLabel
        '
        Me.tbConstructionDetailsLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbConstructionDetailsLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbConstructionDetailsLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbConstructionDetailsLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbConstructionDetailsLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbConstructionDetailsLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbConstructionDetailsLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbConstructionDetailsLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbConstructionDetailsLabel.CanShrink = True
        Me.tbConstructionDetailsLabel.Height = 0.25!
        Me.tbConstructionDetailsLabel.Left = 0.0!
        Me.tbConstructionDetailsLabel.Name = "tbConstructionDetailsLabel"
        Me.tbConstructionDetailsLabel.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbConstructionDetailsLabel.Text = "Construction Details:"
        Me.tbConstructionDetailsLabel.Top = 0.2!
        Me.tbConstructionDetailsLabel.Width = 1.5!
        '
        'grpConstructionInfoFooter
        '
        Me.grpConstructionInfoFooter.Height = 0.0!
        Me.grpConstructionInfoFooter.Name = "grpConstructionInfoFooter"
        Me.grpConstructionInfoFooter.Visible = False
        '
        'grpComments
        '
        Me.grpComments.CanShrink = True
        Me.grpComments.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbComments})
        Me.grpComments.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.grpComments.Height = 0.7291667!
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Visible = False
        '
        'grpCommentsFooter
        '
        Me.grpCommentsFooter.CanShrink = True
        Me.grpCommentsFooter.Height = 0.0!
        Me.grpCommentsFooter.Name = "grpCommentsFooter"
        Me.grpCommentsFooter.Visible = False
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.25!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.25!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'grpInspectionDetails
        '
        Me.grpInspectionDetails.CanShrink = True
        Me.grpInspectionDetails.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvInspectionDetails, Me.tbInspectionDetails})
        Me.grpInspectionDetails.Height = 0.8020833!
        Me.grpInspectionDetails.KeepTogether = True
        Me.grpInspectionDetails.Name = "grpInspectionDetails"
        '
        'srvInspectionDetails
        '
        Me.srvInspectionDetails.Border.BottomColor = System.Drawing.Color.Black
        Me.srvInspectionDetails.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvInspectionDetails.Border.LeftColor = System.Drawing.Color.Black
        Me.srvInspectionDetails.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvInspectionDetails.Border.RightColor = System.Drawing.Color.Black
        Me.srvInspectionDetails.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvInspectionDetails.Border.TopColor = System.Drawing.Color.Black
        Me.srvInspectionDetails.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvInspectionDetails.CloseBorder = False
        Me.srvInspectionDetails.Height = 0.25!
        Me.srvInspectionDetails.Left = 1.5!
        Me.srvInspectionDetails.Name = "srvInspectionDetails"
        Me.srvInspectionDetails.Report = Nothing
        Me.srvInspectionDetails.ReportName = "SubReport1"
        Me.srvInspectionDetails.Top = 0.2!
        Me.srvInspectionDetails.Width = 2.5!
        '
        'tbInspectionDetails
        '
        Me.tbInspectionDetails.Border.BottomColor = System.Drawing.Color.Black
        Me.tbInspectionDetails.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDetails.Border.LeftColor = System.Drawing.Color.Black
        Me.tbInspectionDetails.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDetails.Border.RightColor = System.Drawing.Color.Black
        Me.tbInspectionDetails.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDetails.Border.TopColor = System.Drawing.Color.Black
        Me.tbInspectionDetails.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectionDetails.CanShrink = True
        Me.tbInspectionDetails.Height = 0.25!
        Me.tbInspectionDetails.Left = 0.0!
        Me.tbInspectionDetails.Name = "tbInspectionDetails"
        Me.tbInspectionDetails.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbInspectionDetails.Text = "Inspection Details:"
        Me.tbInspectionDetails.Top = 0.2!
        Me.tbInspectionDetails.Width = 1.5!
        '
        'grpMiscInfoFooter
        '
        Me.grpMiscInfoFooter.Height = 0.0!
        Me.grpMiscInfoFooter.Name = "grpMiscInfoFooter"
        Me.grpMiscInfoFooter.Visible = False
        '
        'grpContacts
        '
        Me.grpContacts.CanShrink = True
        Me.grpContacts.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvContacts, Me.tbContactsLabel})
        Me.grpContacts.Height = 0.65625!
        Me.grpContacts.Name = "grpContacts"
        '
        'srvContacts
        '
        Me.srvContacts.Border.BottomColor = System.Drawing.Color.Black
        Me.srvContacts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvContacts.Border.LeftColor = System.Drawing.Color.Black
        Me.srvContacts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvContacts.Border.RightColor = System.Drawing.Color.Black
        Me.srvContacts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvContacts.Border.TopColor = System.Drawing.Color.Black
        Me.srvContacts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvContacts.CloseBorder = False
        Me.srvContacts.Height = 0.25!
        Me.srvContacts.Left = 1.5!
        Me.srvContacts.Name = "srvContacts"
        Me.srvContacts.Report = Nothing
        Me.srvContacts.ReportName = "SubReport1"
        Me.srvContacts.Top = 0.2!
        Me.srvContacts.Width = 2.5!
        '
        'tbContactsLabel
        '
        Me.tbContactsLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbContactsLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbContactsLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbContactsLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbContactsLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbContactsLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbContactsLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbContactsLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbContactsLabel.CanShrink = True
        Me.tbContactsLabel.Height = 0.25!
        Me.tbContactsLabel.Left = 0.0!
        Me.tbContactsLabel.Name = "tbContactsLabel"
        Me.tbContactsLabel.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbContactsLabel.Text = "Contacts:"
        Me.tbContactsLabel.Top = 0.2!
        Me.tbContactsLabel.Width = 1.5!
        '
        'grpContactsFooter
        '
        Me.grpContactsFooter.Height = 0.0!
        Me.grpContactsFooter.Name = "grpContactsFooter"
        Me.grpContactsFooter.Visible = False
        '
        'GeneralInfoReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = CType(0.0!, Single)
        Me.PageSettings.Margins.Top = CType(0.0!, Single)
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.979167!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.ReportTitleHeader)
        Me.Sections.Add(Me.PictureHeader)
        Me.Sections.Add(Me.grpContacts)
        Me.Sections.Add(Me.grpInspectionAddress)
        Me.Sections.Add(Me.grpInspectionDetails)
        Me.Sections.Add(Me.grpConstructionInfo)
        Me.Sections.Add(Me.grpStructuralInfo)
        Me.Sections.Add(Me.grpWeatherInfo)
        Me.Sections.Add(Me.grpComments)
        Me.Sections.Add(Me.ThisDetail)
        Me.Sections.Add(Me.grpCommentsFooter)
        Me.Sections.Add(Me.grpDisclaimerFooter)
        Me.Sections.Add(Me.grpStructuralInfoFooter)
        Me.Sections.Add(Me.grpConstructionInfoFooter)
        Me.Sections.Add(Me.grpMiscInfoFooter)
        Me.Sections.Add(Me.grpInspectionAddressFooter)
        Me.Sections.Add(Me.grpContactsFooter)
        Me.Sections.Add(Me.PictureFooter)
        Me.Sections.Add(Me.ReportTitleFooter)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; f" & _
                    "ont-size: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.lblDataRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCoverPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCoverPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStructuralDetailsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWeatherLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbConstructionDetailsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectionDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbContactsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Friend WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents grpInspectionDetails As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents grpMiscInfoFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents srvInspectionDetails As DataDynamics.ActiveReports.SubReport
    Private WithEvents tbInspectionDetails As DataDynamics.ActiveReports.TextBox
    Friend WithEvents grpContacts As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents grpContactsFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents srvContacts As DataDynamics.ActiveReports.SubReport
    Private WithEvents tbContactsLabel As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' This label is hidden and never printed. It is bound to the "DataRow" field so that its Value
    ''' hands the current comment row to ThisDetail_Format.
    ''' </summary>
    Friend WithEvents lblDataRow As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' The constructor settles only the comment band, from data loaded here. Every other group's
    ''' visibility is decided later in OnReportStart, so PrintOptions must already carry the
    ''' inspection, the format options and the full report options.
    ''' </summary>
    Public Sub New(ByVal PrintOptions As Options.PrintOptions, ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport)
        ' This is the base report title. For example, an inspection named "Residential" gives
        ' "Residential Information".
        MyBase.New(String.Format("{0} Information", PrintOptions.Inspection.Name), HeaderOverlay, FooterOverlay)
        InitializeComponent()

        Me.PrintOptions = PrintOptions
        Me.Inspection = PrintOptions.Inspection

        ' The comments are read once, by inspection ID, when the report is built. Each row later
        ' becomes one pass of ThisDetail.
        Dim genCmts As New DorraNex.Common.DAL.InspectionAccess.InspectionGeneralCommentsCollection(Me.Inspection.ID)

        If genCmts.Count > 0 Then
            ' This column backs the "DataRow" field of lblDataRow, which ThisDetail_Format uses to
            ' reach the whole comment row.
            AppendSelfReferencingColumn(genCmts.DataTable)
            ' Binding the table makes the report walk its rows. grpComments prints its "General
            ' Comments:" label once before them, and ThisDetail prints once per row.
            Me.DataSource = genCmts.DataTable
            ' grpComments is hidden in the designer, so it must be switched on explicitly whenever
            ' comments exist.
            Me.grpComments.Visible = True
            With Me.ThisDetail
                .Visible = True
                .CanShrink = True
                .CanGrow = True
            End With
        Else
            Me.grpComments.Visible = False
            ' Hiding the rich text box keeps its designer RTF content from printing when there are
            ' no comments.
            Me.rtbGeneralComments.Visible = False

            ' No data source is set in this branch, so ThisDetail_Format finds DataSource Nothing.
            With Me.ThisDetail
                .CanShrink = False
                .CanGrow = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' The order of steps matters here. Formats are loaded and applied before FormatHeader
    ''' overrides the title, and the shared name/value formats must exist before any Prep method
    ''' calls ApplySubReportFormatting. The Prep methods then decide group visibility from the data.
    ''' </summary>
    Protected Overloads Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        'This is where I need to get the formatting options and use them to format all the things...
        MyBase.OnReportStart(sender, e)
        ' NVR_NameFormat and NVR_ValueFormat must be loaded before the Prep*Report calls below,
        ' since ApplySubReportFormatting reads them. Either may be Nothing, which leaves the
        ' subreport's own styling.
        Me.NVR_NameFormat = PrintOptions.FormatOptions.FindByNameGroupName("DetailItemName", c_PrintFormatGroupName)
        Me.NVR_ValueFormat = PrintOptions.FormatOptions.FindByNameGroupName("DetailItemValue", c_PrintFormatGroupName)
        ' A format row whose Visible flag is off hides only that text box. The group section
        ' around it stays visible unless a later Format or Prep step hides it.
        ApplyPrintFormattingOptions()

        Me.SpanControls(Me.tbReportTitle, Me.rtbDisclaimer)
        Me.ExtendControls(Me.srvContacts, Me.tbBuildingAddress, Me.srvInspectionDetails, Me.srvConstructionDetails, Me.srvStructuralDetails, Me.srvWeatherConditions, Me.rtbGeneralComments)
        FormatHeader()
        FormatCoverPicture()
        FormatAddress()
        FormatDisclaimer()
        ' Each Prep method fills its subreport and sets its group's visibility. The methods share
        ' no state except the NVR formats, so their relative order does not affect the result.
        PrepContactsReport()
        PrepInspectionDetailsReport()
        PrepConstructionDetailsReport()
        PrepStructuralDetailsReport()
        PrepWeatherConditionsReport()
    End Sub

    ''' <summary>
    ''' This handler runs for each comment row before the band is laid out. The same
    ''' rtbGeneralComments control is reused for every row, so its visibility and text are reset on
    ''' every call.
    ''' </summary>
    Private Sub ThisDetail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThisDetail.Format
        ' DataSource is set only when the inspection has general comments, so without comments the
        ' detail band never prints.
        If (Me.DataSource Is Nothing) Then
            Me.ThisDetail.Visible = False
            Exit Sub
        End If

        ' Each comment row is read back through lblDataRow, which is bound to the "DataRow" field.
        ' The cast needs that field to hold an InspectionGeneralCommentsRow.
        Dim cmnt As DorraNex.Common.DAL.InspectionAccess.InspectionGeneralCommentsRow = CType(Me.lblDataRow.Value, DorraNex.Common.DAL.InspectionAccess.InspectionGeneralCommentsRow)
        ' Visible is set on both branches because an earlier row may have left the box hidden or
        ' filled. Without this, stale text or visibility would carry over to the next row.
        If (Not cmnt Is Nothing) Then
            Me.rtbGeneralComments.Visible = True
            ' Text that is not valid RTF makes the assignment throw, and it is then shown as
            ' trimmed plain text.
            Try
                Me.rtbGeneralComments.RTF = cmnt.FullText
            Catch ex As Exception
                ' The plain-text fallback trims surrounding whitespace, while the RTF path assigns
                ' the text unchanged.
                Me.rtbGeneralComments.Text = cmnt.FullText.Trim
            End Try

            ' Justification is applied after the text is assigned, so every row gets it whichever
            ' branch set the text.
            AlignText(Me.rtbGeneralComments, DataDynamics.ActiveReports.TextAlignment.Justify)
        Else
            Me.rtbGeneralComments.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The four NameValuePairsReport fields are used without a Nothing check because OnReportStart
    ''' always creates them. Only srContacts is guarded, as it exists only when some contact prints.
    ''' </summary>
    Protected Overloads Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The base class finishes its end-of-report work first. Only then are the subreports torn
        ' down.
        MyBase.OnReportEnd(sender, e)

        If Not Me.srContacts Is Nothing Then
            ' The rendered document is disposed before the report that produced it. The SubReport
            ' link is then cleared so srvContacts does not keep a reference to a disposed report.
            Me.srContacts.Document.Dispose()
            Me.srContacts.Dispose()
            Me.srContacts = Nothing
            Me.srvContacts.Report = Nothing
        End If

        ' The same four-step teardown is repeated for each subreport: document, report, field,
        ' then the SubReport link.
        Me.srInspectionDetails.Document.Dispose()
        Me.srInspectionDetails.Dispose()
        Me.srInspectionDetails = Nothing
        Me.srvInspectionDetails.Report = Nothing

        Me.srConstructionDetails.Document.Dispose()
        Me.srConstructionDetails.Dispose()
        Me.srConstructionDetails = Nothing
        Me.srvConstructionDetails.Report = Nothing

        Me.srStructuralDetails.Document.Dispose()
        Me.srStructuralDetails.Dispose()
        Me.srStructuralDetails = Nothing
        Me.srvStructuralDetails.Report = Nothing

        Me.srWeatherConditions.Document.Dispose()
        Me.srWeatherConditions.Dispose()
        Me.srWeatherConditions = Nothing
        Me.srvWeatherConditions.Report = Nothing
    End Sub

    ''' <summary>
    ''' Each label or value text box looks up its own named format in the "GeneralInformation"
    ''' group. A name with no row leaves that box as designed. The rich text boxes, the picture and
    ''' the subreports are not formatted here.
    ''' </summary>
    Private Sub ApplyPrintFormattingOptions()
        With Me.PrintOptions.FormatOptions
            ApplyTextboxFormatting(Me.tbReportTitle, .FindByNameGroupName("Title", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbBuildingAddress, .FindByNameGroupName("Address", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbBuildingAddressLabel, .FindByNameGroupName("AddressLabel", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbInspectionDetails, .FindByNameGroupName("DetailsLabel", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbCoverPicture, .FindByNameGroupName("PictureLabel", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbContactsLabel, .FindByNameGroupName("ContactsLabel", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbConstructionDetailsLabel, .FindByNameGroupName("ConstructionLabel", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbStructuralDetailsLabel, .FindByNameGroupName("StructuralLabel", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbWeatherLabel, .FindByNameGroupName("WeatherLabel", c_PrintFormatGroupName))
            ApplyTextboxFormatting(Me.tbComments, .FindByNameGroupName("CommentsLabel", c_PrintFormatGroupName))
        End With
    End Sub

    ''' <summary>
    ''' The subreport's name and value text boxes take the shared DetailItemName and DetailItemValue
    ''' formats.
    ''' </summary>
    Private Sub ApplySubReportFormatting(ByVal SR As NameValuePairsReport)
        ' This is called only for subreports that hold at least one pair, after all their pairs
        ' have been added.
        With SR
            ApplyTextboxFormatting(.tbName, Me.NVR_NameFormat)
            ApplyTextboxFormatting(.tbValue, Me.NVR_ValueFormat)
        End With
    End Sub

    ''' <summary>
    ''' Applies one stored format row to one text box. Font, colour and alignment are always copied
    ''' when the row marks the box visible, while the caption is copied only when the row's mask
    ''' asks for it.
    ''' </summary>
    Private Sub ApplyTextboxFormatting(ByVal TB As DataDynamics.ActiveReports.TextBox, ByVal Format As PrintFormattingAccess.PrintFormatObjectsRow)
        ' A missing format row leaves the control as designed.
        If (Format Is Nothing) Then Exit Sub

        With Format
            ' The text box's visibility always follows the format row, even when that hides a
            ' label whose group still prints.
            TB.Visible = .Visible

            If (TB.Visible) Then
                TB.Alignment = .Alignment
                TB.Font = .Font
                TB.ForeColor = .ForeColor

                ' Only when bit value 2 of FormatMask is set does the stored text replace the
                ' designer caption. A hidden control keeps its designer alignment, font and
                ' colour.
                If ((.FormatMask And PrintFormattingAccess.FormatMask.Text) <> 0) Then
                    TB.Text = .Text
                End If
            End If
        End With
    End Sub

    Private Sub FormatHeader()
        ' This runs after ApplyPrintFormattingOptions, so any caption set through the "Title"
        ' format is overwritten here.
        Me.tbReportTitle.Text = String.Format("{0}: General Information", Me.Inspection.Name)
    End Sub

    ''' <summary>
    ''' The cover image comes straight from the inspection row. Its presence alone decides whether
    ''' PictureHeader, with its label and picture, prints.
    ''' </summary>
    Private Sub FormatCoverPicture()
        Dim imgCoverPicture As System.Drawing.Image = Me.Inspection.CoverImage
        If Not imgCoverPicture Is Nothing Then
            With Me.picCoverPicture
                .Image = imgCoverPicture
                ' The height keeps the picture's aspect ratio at the fixed width. For example, an
                ' 800x600 image at width 2.5 gets height 2.5 * 600 / 800 = 1.875.
                .Height = CType(.Width * (imgCoverPicture.Height / imgCoverPicture.Width), Single)
            End With
            Me.PictureHeader.Visible = True
        Else
            Me.PictureHeader.Visible = False
        End If
    End Sub

    Private Sub FormatAddress()
        ' The address group's visibility depends only on whether this formatted text is empty. Any
        ' format applied earlier to the text box does not change that test.
        Me.tbBuildingAddress.Text = Me.Inspection.InspectionAddress.Format(LineFormatStyle.FourLines)
        ' An empty formatted address hides the address group and its label.
        Me.grpInspectionAddress.Visible = (Me.tbBuildingAddress.Text.Length > 0)
    End Sub

    Private Sub FormatDisclaimer()
        ' A disclaimer made only of whitespace counts as empty.
        Dim DisclaimerText As String = Me.PrintOptions.FullReportOptions.Disclaimer.Trim
        If (DisclaimerText.Length > 0) Then
            ' As with the comments, a disclaimer that is not valid RTF falls back to plain text.
            Try
                Me.rtbDisclaimer.RTF = DisclaimerText
            Catch ex As Exception
                Me.rtbDisclaimer.Text = DisclaimerText
            End Try

            AlignText(Me.rtbDisclaimer, DataDynamics.ActiveReports.TextAlignment.Justify)
            ' The disclaimer footer is shown only when there is disclaimer text.
            Me.grpDisclaimerFooter.Visible = True
            ' This is called after the text and alignment are in place, so the footer is sized
            ' against the final disclaimer content.
            Me.grpDisclaimerFooter.SizeToFit(True)
        Else
            Me.grpDisclaimerFooter.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The contacts are loaded afresh on each run, by the inspection ID held in PrintOptions.
    ''' </summary>
    Private Sub PrepContactsReport()
        Dim ic As DorraNex.Common.DAL.InspectionAccess.InspectionContactsCollection = New DorraNex.Common.DAL.InspectionAccess.InspectionContactsCollection(Me.PrintOptions.Inspection.ID)

        Dim PrintContacts As Boolean = False

        ' One printable contact is enough to show the group. The full contacts table, including
        ' rows not marked to print, is still passed to ContactsReport.
        For Each ct As DorraNex.Common.DAL.InspectionAccess.InspectionContactsRow In ic.DataTable.Rows
            If (ct.Contact.ShouldPrint) Then
                PrintContacts = True
                Exit For
            End If
        Next

        If (PrintContacts) Then
            Me.grpContacts.Visible = True
            ' ContactsReport receives PrintOptions and the whole table. How it treats contacts not
            ' marked to print is decided inside ContactsReport.
            Me.srContacts = New ContactsReport(Me.PrintOptions, ic.DataTable)
            With Me.srContacts
                ' The subreport width is pinned to the SubReport control so the contacts fill the
                ' value column beside the label.
                .AutoSizeDesignerWidth = False
                .DesignerWidth = Me.srvContacts.Width
            End With
            Me.srvContacts.Report = Me.srContacts
        Else
            Me.grpContacts.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The same build, count and attach pattern is used by all four detail lists. The count is read
    ''' after every add, so whether the group shows depends on how many pairs AddNameValuePair
    ''' actually stored.
    ''' </summary>
    Private Sub PrepInspectionDetailsReport()
        Me.srInspectionDetails = New NameValuePairsReport
        With Me.srInspectionDetails
            .AddNameValuePair("Inspectors:", Me.Inspection.Inspectors)
            .AddNameValuePair("Present at inspection:", Me.Inspection.PersonsPresent)
            ' A zero or negative distance is left out rather than printed.
            If (Me.Inspection.Distance > 0) Then .AddNameValuePair("Distance Traveled:", CStr(Me.Inspection.Distance))
        End With

        ' With no pairs, the whole group and its label are hidden and the subreport is detached.
        If (Me.srInspectionDetails.NameValuePairs.Rows.Count > 0) Then
            ApplySubReportFormatting(Me.srInspectionDetails)
            ' Attaching the subreport and showing the group happen together. A group is therefore
            ' never visible with an empty SubReport control.
            Me.srvInspectionDetails.Report = Me.srInspectionDetails
            Me.grpInspectionDetails.Visible = True
        Else
            Me.srvInspectionDetails.Report = Nothing
            Me.grpInspectionDetails.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the inspection details, all three values are passed to AddNameValuePair without any
    ''' check in this method.
    ''' </summary>
    Private Sub PrepConstructionDetailsReport()
        Me.srConstructionDetails = New NameValuePairsReport
        With Me.srConstructionDetails
            .AddNameValuePair("Construction Type:", Me.Inspection.ConstructionType)
            .AddNameValuePair("Approx. Year Built:", Me.Inspection.ConstructionApproxYearBuilt)
            .AddNameValuePair("Approx. Area:", Me.Inspection.ConstructionApproxArea)
        End With

        If (Me.srConstructionDetails.NameValuePairs.Rows.Count > 0) Then
            ApplySubReportFormatting(Me.srConstructionDetails)
            Me.srvConstructionDetails.Report = Me.srConstructionDetails
            Me.grpConstructionInfo.Visible = True
        Else
            Me.srvConstructionDetails.Report = Nothing
            Me.grpConstructionInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' All five structure values are passed to AddNameValuePair without a check here. The group
    ''' hides only when no pair was stored.
    ''' </summary>
    Private Sub PrepStructuralDetailsReport()
        Me.srStructuralDetails = New NameValuePairsReport
        With Me.srStructuralDetails
            .AddNameValuePair("Building Style:", Me.Inspection.StructureBuildingStyle)
            .AddNameValuePair("Stories:", Me.Inspection.StructureStories)
            .AddNameValuePair("Orientation:", Me.Inspection.StructureOrientation)
            .AddNameValuePair("Furnished:", Me.Inspection.StructureFurnished)
            .AddNameValuePair("Foundation:", Me.Inspection.StructureFoundation)
        End With

        If (Me.srStructuralDetails.NameValuePairs.Rows.Count > 0) Then
            ApplySubReportFormatting(Me.srStructuralDetails)
            Me.srvStructuralDetails.Report = Me.srStructuralDetails
            Me.grpStructuralInfo.Visible = True
        Else
            Me.srvStructuralDetails.Report = Nothing
            Me.grpStructuralInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The weather values are passed without a check here, in the same way as the other detail
    ''' lists. Its group uses the same shared name and value formats as the other three lists.
    ''' </summary>
    Private Sub PrepWeatherConditionsReport()
        Me.srWeatherConditions = New NameValuePairsReport
        With Me.srWeatherConditions
            .AddNameValuePair("Climate", Me.Inspection.Climate)
            .AddNameValuePair("Temperature", Me.Inspection.Temperature)
            .AddNameValuePair("Humidity", Me.Inspection.Humidity)
        End With

        If (Me.srWeatherConditions.NameValuePairs.Rows.Count > 0) Then
            ApplySubReportFormatting(Me.srWeatherConditions)
            Me.srvWeatherConditions.Report = Me.srWeatherConditions
            Me.grpWeatherInfo.Visible = True
        Else
            Me.srvWeatherConditions.Report = Nothing
            Me.grpWeatherInfo.Visible = False
        End If
    End Sub

End Class
End Namespace
