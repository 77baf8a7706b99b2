Option Strict On
Option Explicit On

Namespace Reports
Partial Class NarrativePicturesReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Me.Components IsNot Nothing Then
            Me.Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NarrativePicturesReport))
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.ThisDetail = New DataDynamics.ActiveReports.Detail
        Me.pbNarrativePicture = New DataDynamics.ActiveReports.Picture
        Me.tbCaption = New DataDynamics.ActiveReports.TextBox
        Me.ThisDetail_DataRow = New DataDynamics.ActiveReports.Label
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.AddendumFigureSetHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbAddendumFigureSetName = New DataDynamics.ActiveReports.TextBox
        Me.tbFigureSetDescription = New DataDynamics.ActiveReports.TextBox
        Me.AddendumFigureSetHeader_DataRow = New DataDynamics.ActiveReports.Label
        Me.AddendumFigureSetFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.NoDataHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbNoData = New DataDynamics.ActiveReports.TextBox
        Me.NoDataFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.ReportTitleHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbReportTitle = New DataDynamics.ActiveReports.TextBox
        Me.ReportTitleFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.pbNarrativePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThisDetail_DataRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAddendumFigureSetName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFigureSetDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddendumFigureSetHeader_DataRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ThisDetail.ColumnCount = 3
        Me.ThisDetail.ColumnDirection = DataDynamics.ActiveReports.ColumnDirection.AcrossDown
        Me.ThisDetail.ColumnSpacing = 0.2!
        Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.pbNarrativePicture, Me.tbCaption, Me.ThisDetail_DataRow})
        Me.ThisDetail.Height = 1.385417!
        Me.ThisDetail.KeepTogether = True
        Me.ThisDetail.Name = "ThisDetail"
        '
        'pbNarrativePicture
        '
        Me.pbNarrativePicture.Border.BottomColor = System.Drawing.Color.Black
        Me.pbNarrativePicture.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbNarrativePicture.Border.LeftColor = System.Drawing.Color.Black
        Me.pbNarrativePicture.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbNarrativePicture.Border.RightColor = System.Drawing.Color.Black
        Me.pbNarrativePicture.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbNarrativePicture.Border.TopColor = System.Drawing.Color.Black
        Me.pbNarrativePicture.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.pbNarrativePicture.DataField = "Figure_Data"
        Me.pbNarrativePicture.Height = 0.6875!
        Me.pbNarrativePicture.Image = Nothing
        Me.pbNarrativePicture.ImageData = Nothing
        Me.pbNarrativePicture.Left = 0!
        Me.pbNarrativePicture.LineColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pbNarrativePicture.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.pbNarrativePicture.LineWeight = 1.0!
        Me.pbNarrativePicture.Name = "pbNarrativePicture"
        Me.pbNarrativePicture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.pbNarrativePicture.Top = 0!
        Me.pbNarrativePicture.Width = 1.1875!
        '
        'tbCaption
        '
        Me.tbCaption.Border.BottomColor = System.Drawing.Color.Black
        Me.tbCaption.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCaption.Border.LeftColor = System.Drawing.Color.Black
        Me.tbCaption.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCaption.Border.RightColor = System.Drawing.Color.Black
        Me.tbCaption.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCaption.Border.TopColor = System.Drawing.Color.Black
        Me.tbCaption.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCaption.CanShrink = True
        Me.tbCaption.Height = 0.1875!
        Me.tbCaption.Left = 0.0625!
        Me.tbCaption.Name = "tbCaption"
        Me.tbCaption.Style = "ddo-char-set: 0; font-weight: bold; font-size: 8.25pt; "
        Me.tbCaption.Text = "[tbCaption]"
        Me.tbCaption.Top = 0.75!
        Me.tbCaption.Width = 1.125!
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
        Me.ThisDetail_DataRow.Left = 0!
        Me.ThisDetail_DataRow.Name = "ThisDetail_DataRow"
        Me.ThisDetail_DataRow.Style = "color: #C000C0; ddo-char-set: 0; font-size: 8.25pt; "
        Me.ThisDetail_DataRow.Text = "[DataRow]"
        Me.ThisDetail_DataRow.Top = 1.0625!
        Me.ThisDetail_DataRow.Visible = False
        Me.ThisDetail_DataRow.Width = 0.8125!
        '
        'ThisPageFooter
        '
        Me.ThisPageFooter.Height = 0.5!
        Me.ThisPageFooter.Name = "ThisPageFooter"
        '
        'AddendumFigureSetHeader
        '
        Me.AddendumFigureSetHeader.CanShrink = True
        Me.AddendumFigureSetHeader.ColumnLayout = False
        Me.AddendumFigureSetHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbAddendumFigureSetName, Me.tbFigureSetDescription, Me.AddendumFigureSetHeader_DataRow})
        Me.AddendumFigureSetHeader.DataField = "Narrative_ID"
        Me.AddendumFigureSetHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.AddendumFigureSetHeader.Height = 0.875!
        Me.AddendumFigureSetHeader.KeepTogether = True
        Me.AddendumFigureSetHeader.Name = "AddendumFigureSetHeader"
        '
        'tbAddendumFigureSetName
        '
        Me.tbAddendumFigureSetName.Border.BottomColor = System.Drawing.Color.Black
        Me.tbAddendumFigureSetName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbAddendumFigureSetName.Border.LeftColor = System.Drawing.Color.Black
        Me.tbAddendumFigureSetName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbAddendumFigureSetName.Border.RightColor = System.Drawing.Color.Black
        Me.tbAddendumFigureSetName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbAddendumFigureSetName.Border.TopColor = System.Drawing.Color.Black
        Me.tbAddendumFigureSetName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbAddendumFigureSetName.CanShrink = True
        Me.tbAddendumFigureSetName.Height = 0.25!
        Me.tbAddendumFigureSetName.Left = 0!
        Me.tbAddendumFigureSetName.Name = "tbAddendumFigureSetName"
        Me.tbAddendumFigureSetName.Style = "ddo-char-set: 0; font-weight: bold; font-size: 11pt; "
        Me.tbAddendumFigureSetName.Text = "[tbAddendumFigureSetName]"
        Me.tbAddendumFigureSetName.Top = 0.125!
        Me.tbAddendumFigureSetName.Width = 4.0!
        '
        'tbFigureSetDescription
        '
        Me.tbFigureSetDescription.Border.BottomColor = System.Drawing.Color.Black
        Me.tbFigureSetDescription.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFigureSetDescription.Border.LeftColor = System.Drawing.Color.Black
        Me.tbFigureSetDescription.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFigureSetDescription.Border.RightColor = System.Drawing.Color.Black
        Me.tbFigureSetDescription.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFigureSetDescription.Border.TopColor = System.Drawing.Color.Black
        Me.tbFigureSetDescription.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbFigureSetDescription.CanShrink = True
        Me.tbFigureSetDescription.Height = 0.25!
        Me.tbFigureSetDescription.Left = 0!
        Me.tbFigureSetDescription.Name = "tbFigureSetDescription"
        Me.tbFigureSetDescription.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; "
        Me.tbFigureSetDescription.Text = "[tbFigureSetDescription]"
        Me.tbFigureSetDescription.Top = 0.375!
        Me.tbFigureSetDescription.Width = 4.0!
        '
        'AddendumFigureSetHeader_DataRow
        '
        Me.AddendumFigureSetHeader_DataRow.Border.BottomColor = System.Drawing.Color.Black
        Me.AddendumFigureSetHeader_DataRow.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.AddendumFigureSetHeader_DataRow.Border.LeftColor = System.Drawing.Color.Black
        Me.AddendumFigureSetHeader_DataRow.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.AddendumFigureSetHeader_DataRow.Border.RightColor = System.Drawing.Color.Black
        Me.AddendumFigureSetHeader_DataRow.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.AddendumFigureSetHeader_DataRow.Border.TopColor = System.Drawing.Color.Black
        Me.AddendumFigureSetHeader_DataRow.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.AddendumFigureSetHeader_DataRow.DataField = "DataRow"
        Me.AddendumFigureSetHeader_DataRow.Height = 0.1875!
        Me.AddendumFigureSetHeader_DataRow.HyperLink = Nothing
        Me.AddendumFigureSetHeader_DataRow.Left = 0!
        Me.AddendumFigureSetHeader_DataRow.Name = "AddendumFigureSetHeader_DataRow"
        Me.AddendumFigureSetHeader_DataRow.Style = "color: #C000C0; ddo-char-set: 0; font-size: 8.25pt; "
        Me.AddendumFigureSetHeader_DataRow.Text = "[DataRow]"
        Me.AddendumFigureSetHeader_DataRow.Top = 0.6875!
        Me.AddendumFigureSetHeader_DataRow.Visible = False
        Me.AddendumFigureSetHeader_DataRow.Width = 1.5625!
        '
        'AddendumFigureSetFooter
        '
        Me.AddendumFigureSetFooter.Height = 0.125!
        Me.AddendumFigureSetFooter.KeepTogether = True
        Me.AddendumFigureSetFooter.Name = "AddendumFigureSetFooter"
        '
        'NoDataHeader
        '
        Me.NoDataHeader.CanShrink = True
        Me.NoDataHeader.ColumnLayout = False
        Me.NoDataHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNoData})
        Me.NoDataHeader.Height = 1.166667!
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
        Me.tbNoData.Left = 0!
        Me.tbNoData.Name = "tbNoData"
        Me.tbNoData.OutputFormat = resources.GetString("tbNoData.OutputFormat")
        Me.tbNoData.Style = "color: Maroon; ddo-char-set: 0; text-align: center; font-weight: bold; font-size: " & _
            "12pt; vertical-align: bottom; "
        Me.tbNoData.Text = "This report contains no pictures"
        Me.tbNoData.Top = 0!
        Me.tbNoData.Width = 4.0!
        '
        'NoDataFooter
        '
        Me.NoDataFooter.Height = 0!
        Me.NoDataFooter.Name = "NoDataFooter"
        Me.NoDataFooter.Visible = False
        '
        'ReportTitleHeader
        '
        Me.ReportTitleHeader.CanShrink = True
        Me.ReportTitleHeader.ColumnLayout = False
        Me.ReportTitleHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbReportTitle})
        Me.ReportTitleHeader.Height = 0.6770833!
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
        Me.tbReportTitle.Height = 0.1875!
        Me.tbReportTitle.Left = 0!
        Me.tbReportTitle.Name = "tbReportTitle"
        Me.tbReportTitle.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font" & _
            "-size: 14.25pt; "
        Me.tbReportTitle.Text = "Addendum Pictures"
        Me.tbReportTitle.Top = 0!
        Me.tbReportTitle.Width = 4.0!
        '
        'ReportTitleFooter
        '
        Me.ReportTitleFooter.Height = 0!
        Me.ReportTitleFooter.Name = "ReportTitleFooter"
        Me.ReportTitleFooter.Visible = False
        '
        'NarrativePicturesReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0!
        Me.PageSettings.Margins.Top = 0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.75!
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.ReportTitleHeader)
        Me.Sections.Add(Me.NoDataHeader)
        Me.Sections.Add(Me.AddendumFigureSetHeader)
        Me.Sections.Add(Me.ThisDetail)
        Me.Sections.Add(Me.AddendumFigureSetFooter)
        Me.Sections.Add(Me.NoDataFooter)
        Me.Sections.Add(Me.ReportTitleFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" & _
                    "-size: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" & _
                    "c; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.pbNarrativePicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThisDetail_DataRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAddendumFigureSetName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFigureSetDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddendumFigureSetHeader_DataRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents ThisDetail As DataDynamics.ActiveReports.Detail
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents AddendumFigureSetHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents AddendumFigureSetFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbAddendumFigureSetName As DataDynamics.ActiveReports.TextBox
    Private WithEvents pbNarrativePicture As DataDynamics.ActiveReports.Picture
    Private WithEvents tbFigureSetDescription As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbCaption As DataDynamics.ActiveReports.TextBox
    Private WithEvents ThisDetail_DataRow As DataDynamics.ActiveReports.Label
    Private WithEvents NoDataHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents NoDataFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbNoData As DataDynamics.ActiveReports.TextBox
    Private WithEvents ReportTitleHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents ReportTitleFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents AddendumFigureSetHeader_DataRow As DataDynamics.ActiveReports.Label
    Private WithEvents tbReportTitle As DataDynamics.ActiveReports.TextBox
End Class
End Namespace
