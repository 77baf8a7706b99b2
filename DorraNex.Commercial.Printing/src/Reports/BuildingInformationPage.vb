Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.ActiveReport3
Imports DorraNex.Common.Objects
Imports DorraNex.Commercial.DataSets.BuildingsDataSet
Imports DorraNex.Commercial.Objects
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.Enums
Imports BriroZo.Utils.Text
Imports DorraNex.Residential.Printing.Reports
Imports IO = System.IO

Namespace Reports
''' <summary>
''' One building's general-information page, with title, photo, inspectors, address, structural and
''' weather details, plus its own TOC bookmarks.
''' </summary>
Public Class BuildingInformationPage
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    'Required by the Active Reports Designer
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents tbReportTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpInspectionAddress As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbBuildingAddress As DataDynamics.ActiveReports.TextBox
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents grpInspectionAddressFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpInspectionDateFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpRepresentedByFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbBuildingAddressLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents PictureFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents picBuildingPicture As DataDynamics.ActiveReports.Picture
    Private WithEvents ReportTitleHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents ReportTitleFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PictureHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbPhotoLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbWeatherLabel As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' These group headers are declared WithEvents so that the Format and AfterPrint handlers below
    ''' can attach through Handles clauses. grpStructuralInfo and grpWeatherInfo are the ones that
    ''' do.
    ''' </summary>
    Private WithEvents grpStructuralInfo As DataDynamics.ActiveReports.GroupHeader
    ''' <summary>
    ''' The Report property starts as Nothing in the designer code. It is filled only in
    ''' grpStructuralInfo_Format, once the pairs built in OnReportStart are known to be non-empty.
    ''' </summary>
    Private WithEvents srvStructuralInfo As DataDynamics.ActiveReports.SubReport
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents srvWeatherInfo As DataDynamics.ActiveReports.SubReport
    Private WithEvents grpWeatherInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents detNotes As DataDynamics.ActiveReports.Detail
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents rtbNotes As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents grpInspectors As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpInspectorsFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbInspectors As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbInspectorsLabel As DataDynamics.ActiveReports.TextBox

    ''' <summary>
    ''' The three public fields are ReadOnly, so they are assigned once in the constructor.
    ''' PrintOptions is read in OnReportEnd for the TOC depth. BuildingRow supplies every printed
    ''' value and the name used for the title and bookmarks.
    ''' </summary>
    Public ReadOnly PrintOptions As DorraNex.Commercial.Printing.Objects.PrintOptions
    Public ReadOnly BuildingRow As itemsRow
    Public ReadOnly Inspection As Inspection

    ''' <summary>
    ''' Built in OnReportStart and set to Nothing in the matching AfterPrint handler once its
    ''' section has printed.
    ''' </summary>
    Private srStructuralInfo, srWeatherInfo As NameValuePairsReport

    'Report overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit dispose. The base Dispose runs on
        ' both paths so its own cleanup is never skipped.
        If disposing Then
            If Not (Me.Components Is Nothing) Then
                Me.Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Active Reports Designer
    'It can be modified using the Active Reports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BuildingInformationPage))
        Me.detNotes = New DataDynamics.ActiveReports.Detail
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.rtbNotes = New DataDynamics.ActiveReports.RichTextBox
        Me.picBuildingPicture = New DataDynamics.ActiveReports.Picture
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.ReportTitleHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbReportTitle = New DataDynamics.ActiveReports.TextBox
        Me.ReportTitleFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.PictureHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbPhotoLabel = New DataDynamics.ActiveReports.TextBox
        Me.PictureFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpInspectionAddress = New DataDynamics.ActiveReports.GroupHeader
        Me.tbBuildingAddressLabel = New DataDynamics.ActiveReports.TextBox
        Me.tbBuildingAddress = New DataDynamics.ActiveReports.TextBox
        Me.grpInspectionAddressFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpStructuralInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.srvStructuralInfo = New DataDynamics.ActiveReports.SubReport
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.grpInspectionDateFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpWeatherInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.tbWeatherLabel = New DataDynamics.ActiveReports.TextBox
        Me.srvWeatherInfo = New DataDynamics.ActiveReports.SubReport
        Me.grpRepresentedByFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpInspectors = New DataDynamics.ActiveReports.GroupHeader
        Me.tbInspectors = New DataDynamics.ActiveReports.TextBox
        Me.tbInspectorsLabel = New DataDynamics.ActiveReports.TextBox
        Me.grpInspectorsFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBuildingPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPhotoLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWeatherLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbInspectorsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'detNotes
        '
        Me.detNotes.CanShrink = True
        Me.detNotes.ColumnSpacing = 0.0!
        Me.detNotes.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox2, Me.rtbNotes})
        Me.detNotes.Height = 1.052083!
        Me.detNotes.KeepTogether = True
        Me.detNotes.Name = "detNotes"
        Me.detNotes.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.CanShrink = True
        Me.TextBox2.Height = 0.25!
        Me.TextBox2.Left = 0.0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.TextBox2.Text = "Weather Conditions:"
        Me.TextBox2.Top = 0.25!
        Me.TextBox2.Width = 1.5!
        '
        'rtbNotes
        '
        Me.rtbNotes.AutoReplaceFields = True
        Me.rtbNotes.BackColor = System.Drawing.Color.Transparent
        Me.rtbNotes.Border.BottomColor = System.Drawing.Color.Black
        Me.rtbNotes.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbNotes.Border.LeftColor = System.Drawing.Color.Black
        Me.rtbNotes.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbNotes.Border.RightColor = System.Drawing.Color.Black
        Me.rtbNotes.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbNotes.Border.TopColor = System.Drawing.Color.Black
        Me.rtbNotes.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbNotes.CanShrink = True
        Me.rtbNotes.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbNotes.ForeColor = System.Drawing.Color.Black
        Me.rtbNotes.Height = 0.25!
        Me.rtbNotes.Left = 1.5!
        Me.rtbNotes.Name = "rtbNotes"
        Me.rtbNotes.RTF = resources.GetString("rtbNotes.RTF")
        Me.rtbNotes.Top = 0.25!
        Me.rtbNotes.Width = 4.0!
        '
        'picBuildingPicture
        '
        Me.picBuildingPicture.Border.BottomColor = System.Drawing.Color.Black
        Me.picBuildingPicture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picBuildingPicture.Border.LeftColor = System.Drawing.Color.Black
        Me.picBuildingPicture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picBuildingPicture.Border.RightColor = System.Drawing.Color.Black
        Me.picBuildingPicture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picBuildingPicture.Border.TopColor = System.Drawing.Color.Black
        Me.picBuildingPicture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picBuildingPicture.Height = 0.25!
        Me.picBuildingPicture.Image = Nothing
        Me.picBuildingPicture.ImageData = Nothing
        Me.picBuildingPicture.Left = 1.5!
        Me.picBuildingPicture.LineColor = System.Drawing.Color.DarkBlue
        Me.picBuildingPicture.LineStyle = DataDynamics.ActiveReports.LineStyle.Solid
        Me.picBuildingPicture.LineWeight = 4.0!
        Me.picBuildingPicture.Name = "picBuildingPicture"
        Me.picBuildingPicture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.picBuildingPicture.Top = 0.25!
        Me.picBuildingPicture.Width = 4.0!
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
        Me.tbReportTitle.Style = "color: DarkBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font-siz" & _
            "e: 15.75pt; "
        Me.tbReportTitle.Text = "[tbReportTitle]"
        Me.tbReportTitle.Top = 0.0!
        Me.tbReportTitle.Width = 6.875!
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
        Me.PictureHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picBuildingPicture, Me.tbPhotoLabel})
        Me.PictureHeader.Height = 0.8541667!
        Me.PictureHeader.Name = "PictureHeader"
        '
        'tbPhotoLabel
        '
        Me.tbPhotoLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbPhotoLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPhotoLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbPhotoLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPhotoLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbPhotoLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPhotoLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbPhotoLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPhotoLabel.CanShrink = True
        Me.tbPhotoLabel.Height = 0.25!
        Me.tbPhotoLabel.Left = 0.0!
        Me.tbPhotoLabel.Name = "tbPhotoLabel"
        Me.tbPhotoLabel.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbPhotoLabel.Text = "Building Photo:"
        Me.tbPhotoLabel.Top = 0.25!
        Me.tbPhotoLabel.Width = 1.5!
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
        Me.tbBuildingAddressLabel.Text = "Building Address:"
        Me.tbBuildingAddressLabel.Top = 0.25!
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
        Me.tbBuildingAddress.Top = 0.25!
        Me.tbBuildingAddress.Width = 4.0!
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
        Me.grpStructuralInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvStructuralInfo, Me.TextBox1})
        Me.grpStructuralInfo.Height = 0.65625!
        Me.grpStructuralInfo.Name = "grpStructuralInfo"
        '
        'srvStructuralInfo
        '
        Me.srvStructuralInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.srvStructuralInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.srvStructuralInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralInfo.Border.RightColor = System.Drawing.Color.Black
        Me.srvStructuralInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralInfo.Border.TopColor = System.Drawing.Color.Black
        Me.srvStructuralInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvStructuralInfo.CloseBorder = False
        Me.srvStructuralInfo.Height = 0.25!
        Me.srvStructuralInfo.Left = 1.5!
        Me.srvStructuralInfo.Name = "srvStructuralInfo"
        Me.srvStructuralInfo.Report = Nothing
        Me.srvStructuralInfo.ReportName = "SubReport1"
        Me.srvStructuralInfo.Top = 0.25!
        Me.srvStructuralInfo.Width = 4.375!
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.CanShrink = True
        Me.TextBox1.Height = 0.25!
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.TextBox1.Text = "Structural Details:"
        Me.TextBox1.Top = 0.25!
        Me.TextBox1.Width = 1.5!
        '
        'grpInspectionDateFooter
        '
        Me.grpInspectionDateFooter.Height = 0.0!
        Me.grpInspectionDateFooter.Name = "grpInspectionDateFooter"
        Me.grpInspectionDateFooter.Visible = False
        '
        'grpWeatherInfo
        '
        Me.grpWeatherInfo.CanShrink = True
        Me.grpWeatherInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbWeatherLabel, Me.srvWeatherInfo})
        Me.grpWeatherInfo.Height = 0.7143282!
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
        Me.tbWeatherLabel.Top = 0.25!
        Me.tbWeatherLabel.Width = 1.5!
        '
        'srvWeatherInfo
        '
        Me.srvWeatherInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.srvWeatherInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.srvWeatherInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherInfo.Border.RightColor = System.Drawing.Color.Black
        Me.srvWeatherInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherInfo.Border.TopColor = System.Drawing.Color.Black
        Me.srvWeatherInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvWeatherInfo.CloseBorder = False
        Me.srvWeatherInfo.Height = 0.25!
        Me.srvWeatherInfo.Left = 1.5!
        Me.srvWeatherInfo.Name = "srvWeatherInfo"
        Me.srvWeatherInfo.Report = Nothing
        Me.srvWeatherInfo.ReportName = "SubReport1"
        Me.srvWeatherInfo.Top = 0.25!
        Me.srvWeatherInfo.Width = 4.375!
        '
        'grpRepresentedByFooter
        '
        Me.grpRepresentedByFooter.Height = 0.0!
        Me.grpRepresentedByFooter.Name = "grpRepresentedByFooter"
        Me.grpRepresentedByFooter.Visible = False
        '
        'grpInspectors
        '
        Me.grpInspectors.CanShrink = True
        Me.grpInspectors.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbInspectors, Me.tbInspectorsLabel})
        Me.grpInspectors.Height = 1.114583!
        Me.grpInspectors.Name = "grpInspectors"
        '
        'tbInspectors
        '
        Me.tbInspectors.Border.BottomColor = System.Drawing.Color.Black
        Me.tbInspectors.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectors.Border.LeftColor = System.Drawing.Color.Black
        Me.tbInspectors.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectors.Border.RightColor = System.Drawing.Color.Black
        Me.tbInspectors.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectors.Border.TopColor = System.Drawing.Color.Black
        Me.tbInspectors.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectors.CanShrink = True
        Me.tbInspectors.Height = 0.25!
        Me.tbInspectors.Left = 1.5!
        Me.tbInspectors.Name = "tbInspectors"
        Me.tbInspectors.Style = "ddo-char-set: 0; font-size: 9.75pt; "
        Me.tbInspectors.Text = "[tbInspectors]"
        Me.tbInspectors.Top = 0.25!
        Me.tbInspectors.Width = 4.0!
        '
        'tbInspectorsLabel
        '
        Me.tbInspectorsLabel.Border.BottomColor = System.Drawing.Color.Black
        Me.tbInspectorsLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectorsLabel.Border.LeftColor = System.Drawing.Color.Black
        Me.tbInspectorsLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectorsLabel.Border.RightColor = System.Drawing.Color.Black
        Me.tbInspectorsLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectorsLabel.Border.TopColor = System.Drawing.Color.Black
        Me.tbInspectorsLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbInspectorsLabel.CanShrink = True
        Me.tbInspectorsLabel.Height = 0.25!
        Me.tbInspectorsLabel.Left = 0.0!
        Me.tbInspectorsLabel.Name = "tbInspectorsLabel"
        Me.tbInspectorsLabel.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbInspectorsLabel.Text = "Inspectors:"
        Me.tbInspectorsLabel.Top = 0.25!
        Me.tbInspectorsLabel.Width = 1.5!
        '
        'grpInspectorsFooter
        '
        Me.grpInspectorsFooter.Height = 0.0!
        Me.grpInspectorsFooter.Name = "grpInspectorsFooter"
        Me.grpInspectorsFooter.Visible = False
        '
        'BuildingInformationPage
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.895833!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.ReportTitleHeader)
        Me.Sections.Add(Me.PictureHeader)
        Me.Sections.Add(Me.grpInspectors)
        Me.Sections.Add(Me.grpInspectionAddress)
        Me.Sections.Add(Me.grpStructuralInfo)
        Me.Sections.Add(Me.grpWeatherInfo)
        Me.Sections.Add(Me.detNotes)
        Me.Sections.Add(Me.grpRepresentedByFooter)
        Me.Sections.Add(Me.grpInspectionDateFooter)
        Me.Sections.Add(Me.grpInspectionAddressFooter)
        Me.Sections.Add(Me.grpInspectorsFooter)
        Me.Sections.Add(Me.PictureFooter)
        Me.Sections.Add(Me.ReportTitleFooter)
        Me.Sections.Add(Me.PageFooter)
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBuildingPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPhotoLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWeatherLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbInspectorsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Constructors"

    ''' <summary>
    ''' BuildingRow must not be Nothing. The chained constructor reads BuildingRow.name for the base
    ''' title before any other work.
    ''' </summary>
    Public Sub New(ByVal PrintOptions As DorraNex.Commercial.Printing.Objects.PrintOptions, ByVal Inspection As Inspection, ByVal BuildingRow As itemsRow)
        ' Uses the common header and footer overlays.
        Me.New(PrintOptions, Nothing, Nothing, Inspection, BuildingRow)
    End Sub

    ''' <summary>
    ''' A Nothing header or footer overlay is replaced by the common header for this inspection or
    ''' the common footer.
    ''' </summary>
    Public Sub New(ByVal PrintOptions As DorraNex.Commercial.Printing.Objects.PrintOptions, ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport, ByVal Inspection As Inspection, ByVal BuildingRow As itemsRow)
        ' The base report is titled "<building name> Information". For example, "Warehouse A
        ' Information".
        MyBase.New(String.Format("{0} Information", BuildingRow.name))
        'This call is required by the Active Reports Designer
        Me.InitializeComponent()

        ' These assignments must stay in a constructor because the target fields are ReadOnly.
        Me.PrintOptions = PrintOptions
        ' The substitute header is built from the same Inspection passed in, so each page's
        ' default header reflects its own inspection.
        If HeaderOverlay Is Nothing Then HeaderOverlay = New Overlays.CommonHeader(Inspection)
        Me.HeaderOverlay = HeaderOverlay
        If FooterOverlay Is Nothing Then FooterOverlay = New Overlays.CommonFooter()
        Me.FooterOverlay = FooterOverlay

        Me.Inspection = Inspection
        Me.BuildingRow = BuildingRow

        'Setting this to false will prevent the default Bookmarks from being defined for this report
        AddDefaultBookmark = False
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Runs once before any section is formatted. Every visibility decision, text value and
    ''' subreport used by the Format handlers is prepared here.
    ''' </summary>
    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The base start logic runs first, before this page sets up its own controls and data.
        MyBase.OnReportStart(sender, e)

        Dim slSpanControls As New StringStacker

        With Me
            'SpanControls
            .SpanControls(tbReportTitle)

            'ExtendControls
            .ExtendControls(tbBuildingAddress, srvStructuralInfo, srvWeatherInfo, rtbNotes)
        End With

        With BuildingRow
            ' The printed title differs from the base report name given in the constructor.
            ' "Warehouse A" prints as "Warehouse A: General Information" while the report itself
            ' is named "Warehouse A Information".
            Me.tbReportTitle.Text = String.Format("{0}: General Information", .name)

            ' The value stays Nothing when the file name is blank or only whitespace, so the
            ' Exists test below also covers that case.
            Dim fiInspectionPicture As IO.FileInfo = Nothing
            If .PictureFileName.Trim().Length > 0 Then fiInspectionPicture = New IO.FileInfo(.PictureFileName)
            ' A missing picture file hides the whole photo section, label included, instead of
            ' failing.
            If fiInspectionPicture IsNot Nothing AndAlso fiInspectionPicture.Exists Then
                Dim imgInspectionPicture As System.Drawing.Image
                ' Image.FromFile keeps the file locked until the image is disposed. Copying into a
                ' new Bitmap lets the Using block release the file while the copy stays valid for
                ' printing.
                Using imgFile As System.Drawing.Image = System.Drawing.Image.FromFile(.PictureFileName)
                    imgInspectionPicture = New System.Drawing.Bitmap(imgFile)
                End Using
                With picBuildingPicture
                    .Image = imgInspectionPicture
                    ' Scales the height to keep the photo's aspect ratio at the fixed width. A 4.0
                    ' inch wide control showing an 800 x 600 image becomes 4.0 * (600 / 800) = 3.0
                    ' inches tall. VB "/" divides as Double, so this ratio is not truncated.
                    .Height = CType(.Width * (imgInspectionPicture.Height / imgInspectionPicture.Width), Single)
                End With
                ' Visibility is set on both branches, so the section always reflects the current
                ' row rather than a designer default.
                Me.PictureHeader.Visible = True
            Else
                Me.PictureHeader.Visible = False
            End If

            ' An empty inspectors string hides the inspectors group.
            If .Inspectors.Length <> 0 Then
                ' The text is filled only when the group will show. When hidden, the designer
                ' placeholder is left but never printed.
                Me.grpInspectors.Visible = True
                Me.tbInspectors.Text = .Inspectors
            Else
                Me.grpInspectors.Visible = False
            End If

            'Addresses
            Me.tbBuildingAddress.Text = CType(Address.FormatAddress(.address, .city, .state, .zip, LineFormatStyleEnum.SingleLine, ", "), System.String)
            ' An empty formatted address hides the address group.
            Me.grpInspectionAddress.Visible = (Me.tbBuildingAddress.Text.Length > 0)

            ' Both subreports are built here, before their sections format. The Format handlers
            ' then read them and the AfterPrint handlers dispose them, so this method must run
            ' first.
            srStructuralInfo = New NameValuePairsReport
            ' Whether the structural group prints depends on the number of rows
            ' NameValuePairsReport holds after these six calls. grpStructuralInfo_Format checks
            ' that count, not the raw column values.
            srStructuralInfo.AddNameValuePair("Floors", .floors)
            srStructuralInfo.AddNameValuePair("Style", .style)
            srStructuralInfo.AddNameValuePair("Orientation", .structure_orientation)
            srStructuralInfo.AddNameValuePair("Construction Type", .construction_type)
            srStructuralInfo.AddNameValuePair("Approx. Year Built", .approx_year_built)
            srStructuralInfo.AddNameValuePair("Approx. Area", .approx_area)

            ' The same build-then-check pattern applies to weather, with three pairs.
            srWeatherInfo = New NameValuePairsReport
            srWeatherInfo.AddNameValuePair("General Conditions", .weather_conditions)
            srWeatherInfo.AddNameValuePair("Temperature", .temperature)
            srWeatherInfo.AddNameValuePair("Humidity", .humidity)

        End With
    End Sub

    ''' <summary>
    ''' Reads srStructuralInfo, so it relies on OnReportStart having created it and on AfterPrint
    ''' not yet having cleared it.
    ''' </summary>
    Private Sub grpStructuralInfo_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpStructuralInfo.Format
        ' With no pairs, the whole group, label included, is hidden rather than printing an empty
        ' "Structural Details:" heading.
        If srStructuralInfo.NameValuePairs.Rows.Count > 0 Then
            ' Attaching the report to the SubReport control makes it render inside this section.
            ' Clearing it in the other branch means nothing is rendered for a hidden group.
            srvStructuralInfo.Report = srStructuralInfo
            Me.grpStructuralInfo.Visible = True
        Else
            srvStructuralInfo.Report = Nothing
            Me.grpStructuralInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The structural subreport and its rendered document are released once this section has
    ''' printed. The Format handler must run before this, while srStructuralInfo still holds the
    ''' report built in OnReportStart.
    ''' </summary>
    Private Sub grpStructuralInfo_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpStructuralInfo.AfterPrint
        ' The Document is reached through the report, so it is disposed first, before the report
        ' that owns it.
        With srStructuralInfo
            .Document.Dispose()
            .Dispose()
        End With
        ' Clearing the field drops this page's last reference to the disposed subreport.
        srStructuralInfo = Nothing
    End Sub

    ''' <summary>
    ''' Like the structural handler, this depends on srWeatherInfo still holding the report from
    ''' OnReportStart.
    ''' </summary>
    Private Sub grpWeatherInfo_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpWeatherInfo.Format
        ' With no pairs, the whole group, label included, is hidden rather than printing an empty
        ' "Weather Conditions:" heading.
        If srWeatherInfo.NameValuePairs.Rows.Count > 0 Then
            ' Attaching the report here makes it render in this section. The Nothing branch
            ' ensures a hidden group renders no subreport.
            srvWeatherInfo.Report = srWeatherInfo
            Me.grpWeatherInfo.Visible = True
        Else
            srvWeatherInfo.Report = Nothing
            Me.grpWeatherInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The weather subreport is released once this section has printed, so the Format handler must
    ''' run before this, while srWeatherInfo still holds the report built in OnReportStart.
    ''' </summary>
    Private Sub grpWeatherInfo_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpWeatherInfo.AfterPrint
        ' The rendered document is disposed before its report, for the same ordering reason as in
        ' the structural handler.
        With srWeatherInfo
            .Document.Dispose()
            .Dispose()
        End With
        srWeatherInfo = Nothing
    End Sub

    ''' <summary>
    ''' Runs after rendering, so Document.Pages holds every page this report produced. Bookmarks are
    ''' placed before the base call because that call disposes objects used here.
    ''' </summary>
    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The backslash nests table-of-contents entries. For a building named "Warehouse A", this
        ' gives "Buildings\Warehouse A" with "General Information" beneath it.
        Const BUILDING_TOC_BOOKMARK As String = "Buildings\{0}"
        ' The concatenation keeps the single {0} placeholder from the parent constant. One
        ' String.Format call therefore fills the building name into both levels:
        ' "Buildings\Warehouse A\General Information".
        Const GENERAL_INFORMATION_TOC_BOOKMARK As String = BUILDING_TOC_BOOKMARK + "\General Information"

        'Add TOC Bookmark to the first page
        With Me.Document.Pages
            ' A report that rendered no pages gets no bookmarks.
            If .Count >= 1 Then
                ' Both entries are attached to the first page at offset 0. The parent entry, added
                ' first, always exists whenever any page exists.
                .Item(0).AddBookmark(String.Format(BUILDING_TOC_BOOKMARK, BuildingRow.name), 0)

                ' The child entry is added only when narratives are allowed at least one TOC
                ' level; the building entry is always added.
                If PrintOptions.TOCOptions.NarrativesTOCDepth > 0 Then
                    ' With NarrativesTOCDepth at 0, only the building entry appears. At 1 or more,
                    ' the general-information child is nested under it.
                    .Item(0).AddBookmark(String.Format(GENERAL_INFORMATION_TOC_BOOKMARK, BuildingRow.name), 0)
                End If
            End If
        End With

        'Perform the base class processing last, since it disposes of most of
        'the objects that are used.  Ideally, this should be last line of the
        'method.
        MyBase.OnReportEnd(sender, e)
    End Sub

#End Region

End Class
End Namespace
