Namespace Reports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SummaryReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    'NOTE: The following procedure is required by the ActiveReport Designer
    'It can be modified using the ActiveReport Designer.
    'Do not modify it using the code editor.
    Private WithEvents tbTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpTitle As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpTitleFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpDisclaimer As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpDisclaimerFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents rtbDisclaimer As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents rtbOwnershipRights As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents grpOwnershipRights As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpOwnershipRightsFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpReportInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpReportInfoFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents ThisDetail As DataDynamics.ActiveReports.Detail
    Private WithEvents srvNarratives As DataDynamics.ActiveReports.SubReport
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SummaryReport))
        Me.tbTitle = New DataDynamics.ActiveReports.TextBox
        Me.grpTitle = New DataDynamics.ActiveReports.GroupHeader
        Me.grpTitleFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpDisclaimer = New DataDynamics.ActiveReports.GroupHeader
        Me.rtbDisclaimer = New DataDynamics.ActiveReports.RichTextBox
        Me.rtbOwnershipRights = New DataDynamics.ActiveReports.RichTextBox
        Me.grpDisclaimerFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpOwnershipRights = New DataDynamics.ActiveReports.GroupHeader
        Me.grpOwnershipRightsFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpReportInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.grpReportInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.srvNarratives = New DataDynamics.ActiveReports.SubReport
        Me.ThisDetail = New DataDynamics.ActiveReports.Detail
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'tbTitle
        '
        Me.tbTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.tbTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.tbTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Border.RightColor = System.Drawing.Color.Black
        Me.tbTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Border.TopColor = System.Drawing.Color.Black
        Me.tbTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTitle.Height = 0.2553626!
        Me.tbTitle.Left = 0!
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; fo" & _
            "nt-size: 14.25pt; "
        Me.tbTitle.Text = "[tbTitle]"
        Me.tbTitle.Top = 0!
        Me.tbTitle.Width = 4.0!
        '
        'grpTitle
        '
        Me.grpTitle.CanShrink = True
        Me.grpTitle.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTitle})
        Me.grpTitle.Height = 0.6770833!
        Me.grpTitle.Name = "grpTitle"
        '
        'grpTitleFooter
        '
        Me.grpTitleFooter.Height = 0.0!
        Me.grpTitleFooter.Name = "grpTitleFooter"
        Me.grpTitleFooter.Visible = False
        '
        'grpDisclaimer
        '
        Me.grpDisclaimer.CanShrink = True
        Me.grpDisclaimer.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbDisclaimer})
        Me.grpDisclaimer.Height = 0.75!
        Me.grpDisclaimer.Name = "grpDisclaimer"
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
        Me.rtbDisclaimer.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbDisclaimer.ForeColor = System.Drawing.Color.Black
        Me.rtbDisclaimer.Height = 0.25!
        Me.rtbDisclaimer.Left = 0!
        Me.rtbDisclaimer.Name = "rtbDisclaimer"
        Me.rtbDisclaimer.RTF = resources.GetString("rtbDisclaimer.RTF")
        Me.rtbDisclaimer.Top = 0.25!
        Me.rtbDisclaimer.Width = 4.0!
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
        Me.rtbOwnershipRights.Height = 0.25!
        Me.rtbOwnershipRights.Left = 0!
        Me.rtbOwnershipRights.Name = "rtbOwnershipRights"
        Me.rtbOwnershipRights.RTF = resources.GetString("rtbOwnershipRights.RTF")
        Me.rtbOwnershipRights.Top = 0.25!
        Me.rtbOwnershipRights.Width = 4.0!
        '
        'grpDisclaimerFooter
        '
        Me.grpDisclaimerFooter.Height = 0.0!
        Me.grpDisclaimerFooter.Name = "grpDisclaimerFooter"
        Me.grpDisclaimerFooter.Visible = False
        '
        'grpOwnershipRights
        '
        Me.grpOwnershipRights.CanShrink = True
        Me.grpOwnershipRights.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbOwnershipRights})
        Me.grpOwnershipRights.Height = 0.75!
        Me.grpOwnershipRights.Name = "grpOwnershipRights"
        '
        'grpOwnershipRightsFooter
        '
        Me.grpOwnershipRightsFooter.Height = 0.0!
        Me.grpOwnershipRightsFooter.Name = "grpOwnershipRightsFooter"
        Me.grpOwnershipRightsFooter.Visible = False
        '
        'grpReportInfo
        '
        Me.grpReportInfo.CanShrink = True
        Me.grpReportInfo.Height = 0.2916667!
        Me.grpReportInfo.Name = "grpReportInfo"
        Me.grpReportInfo.Visible = False
        '
        'grpReportInfoFooter
        '
        Me.grpReportInfoFooter.Height = 0.0!
        Me.grpReportInfoFooter.Name = "grpReportInfoFooter"
        Me.grpReportInfoFooter.Visible = False
        '
        'ThisPageHeader
        '
        Me.ThisPageHeader.Height = 0.5!
        Me.ThisPageHeader.Name = "ThisPageHeader"
        '
        'ThisPageFooter
        '
        Me.ThisPageFooter.Height = 0.5!
        Me.ThisPageFooter.Name = "ThisPageFooter"
        '
        'srvNarratives
        '
        Me.srvNarratives.Border.BottomColor = System.Drawing.Color.Black
        Me.srvNarratives.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvNarratives.Border.LeftColor = System.Drawing.Color.Black
        Me.srvNarratives.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvNarratives.Border.RightColor = System.Drawing.Color.Black
        Me.srvNarratives.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvNarratives.Border.TopColor = System.Drawing.Color.Black
        Me.srvNarratives.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvNarratives.CloseBorder = False
        Me.srvNarratives.Height = 0.25!
        Me.srvNarratives.Left = 0!
        Me.srvNarratives.Name = "srvNarratives"
        Me.srvNarratives.Report = Nothing
        Me.srvNarratives.Top = 0.25!
        Me.srvNarratives.Width = 4.0!
        '
        'ThisDetail
        '
        Me.ThisDetail.ColumnSpacing = 0!
        Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvNarratives})
        Me.ThisDetail.Height = 0.75!
        Me.ThisDetail.Name = "ThisDetail"
        '
        'SummaryReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.0!
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.grpTitle)
        Me.Sections.Add(Me.grpReportInfo)
        Me.Sections.Add(Me.grpDisclaimer)
        Me.Sections.Add(Me.grpOwnershipRights)
        Me.Sections.Add(Me.ThisDetail)
        Me.Sections.Add(Me.grpOwnershipRightsFooter)
        Me.Sections.Add(Me.grpDisclaimerFooter)
        Me.Sections.Add(Me.grpReportInfoFooter)
        Me.Sections.Add(Me.grpTitleFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: n" & _
                    "ormal; font-size: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: i" & _
                    "talic; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


End Class

End Namespace
