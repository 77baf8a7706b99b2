Namespace Reports
Partial Public Class ExecutiveSummaryReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents FormDetail As DataDynamics.ActiveReports.Detail
    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents rtbExecutiveSummary As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents tbTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents TitleHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents TitleFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents srvProbableCosts As DataDynamics.ActiveReports.SubReport
    Private WithEvents tbProbableCostsTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpExecutiveSummaryTextHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpExecutiveSummaryTextFooter As DataDynamics.ActiveReports.GroupFooter
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ExecutiveSummaryReport))
        Me.FormDetail = New DataDynamics.ActiveReports.Detail
        Me.srvProbableCosts = New DataDynamics.ActiveReports.SubReport
        Me.tbProbableCostsTitle = New DataDynamics.ActiveReports.TextBox
        Me.rtbExecutiveSummary = New DataDynamics.ActiveReports.RichTextBox
        Me.TitleHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbTitle = New DataDynamics.ActiveReports.TextBox
        Me.TitleFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.grpExecutiveSummaryTextHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.grpExecutiveSummaryTextFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.tbProbableCostsTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'FormDetail
        '
        Me.FormDetail.CanShrink = True
        Me.FormDetail.ColumnSpacing = 0
        Me.FormDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvProbableCosts, Me.tbProbableCostsTitle})
        Me.FormDetail.Height = 1.177083!
        Me.FormDetail.KeepTogether = True
        Me.FormDetail.Name = "FormDetail"
        '
        'srvProbableCosts
        '
        Me.srvProbableCosts.Border.BottomColor = System.Drawing.Color.Black
        Me.srvProbableCosts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvProbableCosts.Border.LeftColor = System.Drawing.Color.Black
        Me.srvProbableCosts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvProbableCosts.Border.RightColor = System.Drawing.Color.Black
        Me.srvProbableCosts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvProbableCosts.Border.TopColor = System.Drawing.Color.Black
        Me.srvProbableCosts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvProbableCosts.CloseBorder = False
        Me.srvProbableCosts.Height = 0.4375!
        Me.srvProbableCosts.Left = 0!
        Me.srvProbableCosts.Name = "srvProbableCosts"
        Me.srvProbableCosts.Report = Nothing
        Me.srvProbableCosts.ReportName = ""
        Me.srvProbableCosts.Top = 0.5!
        Me.srvProbableCosts.Width = 4.0!
        '
        'tbProbableCostsTitle
        '
        Me.tbProbableCostsTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.tbProbableCostsTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbProbableCostsTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.tbProbableCostsTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbProbableCostsTitle.Border.RightColor = System.Drawing.Color.Black
        Me.tbProbableCostsTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbProbableCostsTitle.Border.TopColor = System.Drawing.Color.Black
        Me.tbProbableCostsTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbProbableCostsTitle.Height = 0.25!
        Me.tbProbableCostsTitle.Left = 0!
        Me.tbProbableCostsTitle.Name = "tbProbableCostsTitle"
        Me.tbProbableCostsTitle.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; "
        Me.tbProbableCostsTitle.Text = "[tbProbableCostsTitle]"
        Me.tbProbableCostsTitle.Top = 0.125!
        Me.tbProbableCostsTitle.Width = 4.0!
        '
        'rtbExecutiveSummary
        '
        Me.rtbExecutiveSummary.AutoReplaceFields = True
        Me.rtbExecutiveSummary.BackColor = System.Drawing.Color.Transparent
        Me.rtbExecutiveSummary.Border.BottomColor = System.Drawing.Color.Black
        Me.rtbExecutiveSummary.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbExecutiveSummary.Border.LeftColor = System.Drawing.Color.Black
        Me.rtbExecutiveSummary.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbExecutiveSummary.Border.RightColor = System.Drawing.Color.Black
        Me.rtbExecutiveSummary.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbExecutiveSummary.Border.TopColor = System.Drawing.Color.Black
        Me.rtbExecutiveSummary.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.rtbExecutiveSummary.CanShrink = True
        Me.rtbExecutiveSummary.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtbExecutiveSummary.ForeColor = System.Drawing.Color.Black
        Me.rtbExecutiveSummary.Height = 0.5!
        Me.rtbExecutiveSummary.Left = 0!
        Me.rtbExecutiveSummary.Name = "rtbExecutiveSummary"
        Me.rtbExecutiveSummary.RTF = resources.GetString("rtbExecutiveSummary.RTF")
        Me.rtbExecutiveSummary.Top = 0!
        Me.rtbExecutiveSummary.Width = 4.0!
        '
        'TitleHeader
        '
        Me.TitleHeader.CanGrow = False
        Me.TitleHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTitle})
        Me.TitleHeader.Height = 0.5!
        Me.TitleHeader.Name = "TitleHeader"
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
        Me.tbTitle.Style = "color: DarkBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font-siz" & _
            "e: 15.75pt; "
        Me.tbTitle.Text = "[tbTitle]"
        Me.tbTitle.Top = 0!
        Me.tbTitle.Width = 4.0!
        '
        'TitleFooter
        '
        Me.TitleFooter.Height = 0!
        Me.TitleFooter.Name = "TitleFooter"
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
        'grpExecutiveSummaryTextHeader
        '
        Me.grpExecutiveSummaryTextHeader.CanShrink = True
        Me.grpExecutiveSummaryTextHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbExecutiveSummary})
        Me.grpExecutiveSummaryTextHeader.Height = 0.7604167!
        Me.grpExecutiveSummaryTextHeader.Name = "grpExecutiveSummaryTextHeader"
        '
        'grpExecutiveSummaryTextFooter
        '
        Me.grpExecutiveSummaryTextFooter.Height = 0!
        Me.grpExecutiveSummaryTextFooter.Name = "grpExecutiveSummaryTextFooter"
        '
        'ExecutiveSummaryReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.5!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.TitleHeader)
        Me.Sections.Add(Me.grpExecutiveSummaryTextHeader)
        Me.Sections.Add(Me.FormDetail)
        Me.Sections.Add(Me.grpExecutiveSummaryTextFooter)
        Me.Sections.Add(Me.TitleFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        CType(Me.tbProbableCostsTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
End Namespace
