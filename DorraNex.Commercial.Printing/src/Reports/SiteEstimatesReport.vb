Imports System.Drawing.Printing

Imports BriroZo.ActiveReports.Reports
Imports BriroZo.Controls.Printing
Imports DorraNex.Commercial.Printing.Overlays

Namespace Reports
''' <summary>
''' Cost estimates grouped by building, with a subtotal per building and a site total. Designer
''' layout is in InitializeComponent.
''' </summary>
Public Class SiteEstimatesReport
    Inherits EnhancedReport
    ''' <summary>
    ''' Root of the bookmark tree. The building bookmarks and the site total bookmark are built as
    ''' its children, and OnReportEnd places the root itself on the first page. It is copied from
    ''' ReportName in the constructor.
    ''' </summary>
    Private BookmarkRootText As String
    ''' <summary>
    ''' The report title, shown in tbTitle and woven into the site total label. It is set once in
    ''' the constructor, before InitializeComponent runs.
    ''' </summary>
    Private ReportName As String
#Region " Designer Code "

    ''' <summary>
    ''' Components are disposed only when disposing is True. The base report then releases its own
    ''' resources in either case.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not Components Is Nothing Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Detail section printing one unit's name and cost per row. It starts hidden and only prints
    ''' once HasData is True. CanShrink and KeepTogether keep a row from splitting across pages.
    ''' </summary>
    Private WithEvents NarrativeLineItem As DataDynamics.ActiveReports.Detail
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents tbTotalHeading As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents NoDataHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents NoDataFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' The building group is keyed on the BuildingIndex field, so the name shown in the header does
    ''' not decide where one building ends.
    ''' </summary>
    Private WithEvents BuildingHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents BuildingFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents EstimatesHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbTitle As DataDynamics.ActiveReports.TextBox
    Private WithEvents EstimatesFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbUnitName As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbReportTotalLabel As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents tbBuildingName As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbFormattedBuildingTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbBuildingFooter_BuildingName As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Hidden subtotal of TotalCost that restarts at each BuildingHeader break.
    ''' BuildingFooter_Format reads its text to build the visible footer line.
    ''' </summary>
    Private WithEvents tbBuildingTotal As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Sums TotalCost over the EstimatesHeader group. That group has no DataField, so the sum
    ''' covers every row bound to the report.
    ''' </summary>
    Private WithEvents tbSiteTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbUnitTotal As DataDynamics.ActiveReports.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SiteEstimatesReport))
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.NarrativeLineItem = New DataDynamics.ActiveReports.Detail
        Me.tbUnitTotal = New DataDynamics.ActiveReports.TextBox
        Me.tbUnitName = New DataDynamics.ActiveReports.TextBox
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.BuildingHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbTotalHeading = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.tbBuildingName = New DataDynamics.ActiveReports.TextBox
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.BuildingFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.tbFormattedBuildingTotal = New DataDynamics.ActiveReports.TextBox
        Me.tbBuildingFooter_BuildingName = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.tbBuildingTotal = New DataDynamics.ActiveReports.TextBox
        Me.EstimatesHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbTitle = New DataDynamics.ActiveReports.TextBox
        Me.EstimatesFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.tbSiteTotal = New DataDynamics.ActiveReports.TextBox
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.tbReportTotalLabel = New DataDynamics.ActiveReports.TextBox
        Me.NoDataHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.NoDataFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.tbUnitTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnitName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTotalHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFormattedBuildingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingFooter_BuildingName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSiteTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbReportTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ThisPageHeader
        '
        Me.ThisPageHeader.Height = 0.5!
        Me.ThisPageHeader.Name = "ThisPageHeader"
        '
        'NarrativeLineItem
        '
        Me.NarrativeLineItem.CanShrink = True
        Me.NarrativeLineItem.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbUnitTotal, Me.tbUnitName})
        Me.NarrativeLineItem.Height = 0.78!
        Me.NarrativeLineItem.KeepTogether = True
        Me.NarrativeLineItem.Name = "NarrativeLineItem"
        Me.NarrativeLineItem.Visible = False
        '
        'tbUnitTotal
        '
        Me.tbUnitTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbUnitTotal.CanGrow = False
        Me.tbUnitTotal.DataField = "TotalCost"
        Me.tbUnitTotal.DistinctField = Nothing
        Me.tbUnitTotal.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbUnitTotal.Location = CType(resources.GetObject("tbUnitTotal.Location"), System.Drawing.PointF)
        Me.tbUnitTotal.Name = "tbUnitTotal"
        Me.tbUnitTotal.OutputFormat = "#,##0.00"
        Me.tbUnitTotal.Size = CType(resources.GetObject("tbUnitTotal.Size"), System.Drawing.SizeF)
        Me.tbUnitTotal.Text = "[TotalCost]"
        '
        'tbUnitName
        '
        Me.tbUnitName.DataField = "UnitName"
        Me.tbUnitName.DistinctField = Nothing
        Me.tbUnitName.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbUnitName.Location = CType(resources.GetObject("tbUnitName.Location"), System.Drawing.PointF)
        Me.tbUnitName.Name = "tbUnitName"
        Me.tbUnitName.OutputFormat = Nothing
        Me.tbUnitName.Size = CType(resources.GetObject("tbUnitName.Size"), System.Drawing.SizeF)
        Me.tbUnitName.Text = "[UnitName]"
        '
        'ThisPageFooter
        '
        Me.ThisPageFooter.Height = 0.5!
        Me.ThisPageFooter.Name = "ThisPageFooter"
        '
        'BuildingHeader
        '
        Me.BuildingHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTotalHeading, Me.Line1, Me.tbBuildingName, Me.Line8})
        Me.BuildingHeader.DataField = "BuildingIndex"
        Me.BuildingHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.BuildingHeader.Height = 0.42!
        Me.BuildingHeader.Name = "BuildingHeader"
        '
        'tbTotalHeading
        '
        Me.tbTotalHeading.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbTotalHeading.CanGrow = False
        Me.tbTotalHeading.DistinctField = Nothing
        Me.tbTotalHeading.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbTotalHeading.Location = CType(resources.GetObject("tbTotalHeading.Location"), System.Drawing.PointF)
        Me.tbTotalHeading.Name = "tbTotalHeading"
        Me.tbTotalHeading.OutputFormat = "#,##0.00"
        Me.tbTotalHeading.Size = CType(resources.GetObject("tbTotalHeading.Size"), System.Drawing.SizeF)
        Me.tbTotalHeading.Text = "Cost"
        Me.tbTotalHeading.Visible = False
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Visible = False
        Me.Line1.X1 = 5.0!
        Me.Line1.X2 = 6.5!
        Me.Line1.Y1 = 0.3437501!
        Me.Line1.Y2 = 0.3437501!
        '
        'tbBuildingName
        '
        Me.tbBuildingName.CanGrow = False
        Me.tbBuildingName.DataField = "BuildingName"
        Me.tbBuildingName.DistinctField = Nothing
        Me.tbBuildingName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbBuildingName.Location = CType(resources.GetObject("tbBuildingName.Location"), System.Drawing.PointF)
        Me.tbBuildingName.Name = "tbBuildingName"
        Me.tbBuildingName.OutputFormat = Nothing
        Me.tbBuildingName.Size = CType(resources.GetObject("tbBuildingName.Size"), System.Drawing.SizeF)
        Me.tbBuildingName.Text = "[BuildingName]"
        '
        'Line8
        '
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.X1 = 0.0!
        Me.Line8.X2 = 6.5!
        Me.Line8.Y1 = 0.3437501!
        Me.Line8.Y2 = 0.3437501!
        '
        'BuildingFooter
        '
        Me.BuildingFooter.CanShrink = True
        Me.BuildingFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbFormattedBuildingTotal, Me.tbBuildingFooter_BuildingName, Me.Line2, Me.tbBuildingTotal})
        Me.BuildingFooter.Height = 1.333333!
        Me.BuildingFooter.KeepTogether = True
        Me.BuildingFooter.Name = "BuildingFooter"
        '
        'tbFormattedBuildingTotal
        '
        Me.tbFormattedBuildingTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbFormattedBuildingTotal.CanGrow = False
        Me.tbFormattedBuildingTotal.DistinctField = Nothing
        Me.tbFormattedBuildingTotal.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.tbFormattedBuildingTotal.Location = CType(resources.GetObject("tbFormattedBuildingTotal.Location"), System.Drawing.PointF)
        Me.tbFormattedBuildingTotal.Name = "tbFormattedBuildingTotal"
        Me.tbFormattedBuildingTotal.OutputFormat = Nothing
        Me.tbFormattedBuildingTotal.Size = CType(resources.GetObject("tbFormattedBuildingTotal.Size"), System.Drawing.SizeF)
        Me.tbFormattedBuildingTotal.Text = "[tbFormattedBuildingTotal]"
        '
        'tbBuildingFooter_BuildingName
        '
        Me.tbBuildingFooter_BuildingName.CanGrow = False
        Me.tbBuildingFooter_BuildingName.DataField = "BuildingName"
        Me.tbBuildingFooter_BuildingName.DistinctField = Nothing
        Me.tbBuildingFooter_BuildingName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBuildingFooter_BuildingName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbBuildingFooter_BuildingName.Location = CType(resources.GetObject("tbBuildingFooter_BuildingName.Location"), System.Drawing.PointF)
        Me.tbBuildingFooter_BuildingName.Name = "tbBuildingFooter_BuildingName"
        Me.tbBuildingFooter_BuildingName.OutputFormat = Nothing
        Me.tbBuildingFooter_BuildingName.Size = CType(resources.GetObject("tbBuildingFooter_BuildingName.Size"), System.Drawing.SizeF)
        Me.tbBuildingFooter_BuildingName.Text = "[BuildingName]"
        Me.tbBuildingFooter_BuildingName.Visible = False
        '
        'Line2
        '
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 5.0!
        Me.Line2.X2 = 6.5!
        Me.Line2.Y1 = 0.05!
        Me.Line2.Y2 = 0.05!
        '
        'tbBuildingTotal
        '
        Me.tbBuildingTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbBuildingTotal.CanGrow = False
        Me.tbBuildingTotal.DataField = "TotalCost"
        Me.tbBuildingTotal.DistinctField = Nothing
        Me.tbBuildingTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBuildingTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbBuildingTotal.Location = CType(resources.GetObject("tbBuildingTotal.Location"), System.Drawing.PointF)
        Me.tbBuildingTotal.Name = "tbBuildingTotal"
        Me.tbBuildingTotal.OutputFormat = "#,##0.00"
        Me.tbBuildingTotal.Size = CType(resources.GetObject("tbBuildingTotal.Size"), System.Drawing.SizeF)
        Me.tbBuildingTotal.SummaryGroup = "BuildingHeader"
        Me.tbBuildingTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.tbBuildingTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.tbBuildingTotal.Text = "[Sum(TotalCost)]"
        Me.tbBuildingTotal.Visible = False
        '
        'EstimatesHeader
        '
        Me.EstimatesHeader.CanShrink = True
        Me.EstimatesHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTitle})
        Me.EstimatesHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
        Me.EstimatesHeader.Height = 0.5!
        Me.EstimatesHeader.Name = "EstimatesHeader"
        '
        'tbTitle
        '
        Me.tbTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbTitle.DistinctField = Nothing
        Me.tbTitle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.tbTitle.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbTitle.Location = CType(resources.GetObject("tbTitle.Location"), System.Drawing.PointF)
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.OutputFormat = Nothing
        Me.tbTitle.Size = CType(resources.GetObject("tbTitle.Size"), System.Drawing.SizeF)
        Me.tbTitle.Text = "[tbTitle]"
        '
        'EstimatesFooter
        '
        Me.EstimatesFooter.CanShrink = True
        Me.EstimatesFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbSiteTotal, Me.Line6, Me.tbReportTotalLabel})
        Me.EstimatesFooter.Height = 0.75!
        Me.EstimatesFooter.KeepTogether = True
        Me.EstimatesFooter.Name = "EstimatesFooter"
        '
        'tbSiteTotal
        '
        Me.tbSiteTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbSiteTotal.CanGrow = False
        Me.tbSiteTotal.DataField = "TotalCost"
        Me.tbSiteTotal.DistinctField = Nothing
        Me.tbSiteTotal.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSiteTotal.Location = CType(resources.GetObject("tbSiteTotal.Location"), System.Drawing.PointF)
        Me.tbSiteTotal.Name = "tbSiteTotal"
        Me.tbSiteTotal.OutputFormat = "#,##0.00"
        Me.tbSiteTotal.Size = CType(resources.GetObject("tbSiteTotal.Size"), System.Drawing.SizeF)
        Me.tbSiteTotal.SummaryGroup = "EstimatesHeader"
        Me.tbSiteTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.tbSiteTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.tbSiteTotal.Text = "[ReportTotal]"
        '
        'Line6
        '
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 0.0!
        Me.Line6.X2 = 6.5!
        Me.Line6.Y1 = 0.1!
        Me.Line6.Y2 = 0.1!
        '
        'tbReportTotalLabel
        '
        Me.tbReportTotalLabel.CanGrow = False
        Me.tbReportTotalLabel.DistinctField = Nothing
        Me.tbReportTotalLabel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbReportTotalLabel.Location = CType(resources.GetObject("tbReportTotalLabel.Location"), System.Drawing.PointF)
        Me.tbReportTotalLabel.Name = "tbReportTotalLabel"
        Me.tbReportTotalLabel.OutputFormat = "#,##0.00"
        Me.tbReportTotalLabel.Size = CType(resources.GetObject("tbReportTotalLabel.Size"), System.Drawing.SizeF)
        Me.tbReportTotalLabel.Text = "[tbReportTotalLabel]"
        '
        'NoDataHeader
        '
        Me.NoDataHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TextBox1})
        Me.NoDataHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.NoDataHeader.Height = 1.0!
        Me.NoDataHeader.Name = "NoDataHeader"
        Me.NoDataHeader.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.TextBox1.CanGrow = False
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Maroon
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = "#,##0.00"
        Me.TextBox1.Size = CType(resources.GetObject("TextBox1.Size"), System.Drawing.SizeF)
        Me.TextBox1.Text = "No estimates reported"
        Me.TextBox1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Bottom
        '
        'NoDataFooter
        '
        Me.NoDataFooter.Height = 0.0!
        Me.NoDataFooter.Name = "NoDataFooter"
        Me.NoDataFooter.Visible = False
        '
        'SiteEstimatesReport
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.525!
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.EstimatesHeader)
        Me.Sections.Add(Me.NoDataHeader)
        Me.Sections.Add(Me.BuildingHeader)
        Me.Sections.Add(Me.NarrativeLineItem)
        Me.Sections.Add(Me.BuildingFooter)
        Me.Sections.Add(Me.NoDataFooter)
        Me.Sections.Add(Me.EstimatesFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        CType(Me.tbUnitTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnitName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTotalHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbFormattedBuildingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingFooter_BuildingName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSiteTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbReportTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Public Sub New(ByVal ReportData As DataSets.BuildingReportDataSet.EstimatesByUnitDataTable)
        ' Delegates to the full constructor with Nothing for both the common header and the common
        ' footer.
        MyClass.New(Nothing, Nothing, ReportData)
    End Sub

    Public Sub New(ByVal CommonHeader As CommonHeader, ByVal CommonFooter As CommonFooter, ByVal ReportData As DataSets.BuildingReportDataSet.EstimatesByUnitDataTable)
        ' No name is passed to the base. The name is assigned to Me.Name on the next lines.
        MyBase.New(CStr(Nothing), CommonHeader, CommonFooter)

        ReportName = "Summary of Estimates"
        ' The name is set before InitializeComponent builds the sections.
        Me.Name = ReportName
        InitializeComponent()

        Me.BookmarkRootText = ReportName
        ' Turned off because OnReportEnd adds its own bookmark.
        Me.AddDefaultBookmark = False

        ' The table is bound only after the layout exists. With zero rows the NoData event fires,
        ' and its handler switches the report to the notice.
        Me.DataSource = ReportData
    End Sub

#Region "Section Formatting"

    Private Sub EstimatesHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles EstimatesHeader.Format
        ' Replaces the designer placeholder "[tbTitle]" with ReportName each time the header is
        ' formatted.
        tbTitle.Text = ReportName
    End Sub

    Private Sub BuildingHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles BuildingHeader.Format
        ' The backslash nests each building under the root bookmark. A building name containing a
        ' backslash would add another level.
        BuildingHeader.AddBookmark(String.Format("{0}\{1}", BookmarkRootText, tbBuildingName.Text))
    End Sub
    Private Sub BuildingFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles BuildingFooter.Format
        ' tbBuildingTotal is a hidden running subtotal that restarts at each BuildingHeader break,
        ' so this reads the current building's sum. The building group breaks on BuildingIndex,
        ' not on name.
        tbFormattedBuildingTotal.Text = String.Format("Total for {0}  -  {1}", tbBuildingFooter_BuildingName.Text, tbBuildingTotal.Text)
    End Sub
    Private Sub EstimatesFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles EstimatesFooter.Format
        ' With ReportName "Summary of Estimates", the label reads "Total Summary of Estimates for
        ' Site:".
        tbReportTotalLabel.Text = String.Format("Total {0} for Site:", ReportName)
        ' The site total bookmark sits under the same root, beside the building bookmarks.
        Dim bookmark As String = String.Format("{0}\{1}", BookmarkRootText, "Total")
        EstimatesFooter.AddBookmark(bookmark)
    End Sub

#End Region

    ''' <summary>
    ''' Write-only switch set in two places: by OnReportStart and by the NoData handler.
    ''' </summary>
    Public WriteOnly Property HasData() As Boolean
        Set(ByVal Value As Boolean)
            ' The no-data notice and the rows are mutually exclusive; the building footer hides
            ' too so no empty totals print.
            NoDataHeader.Visible = Not Value
            NarrativeLineItem.Visible = Value
            BuildingFooter.Visible = Value
        End Set
    End Property

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportStart(sender, e)

        ' The detail section starts hidden in the designer, so rows only print once this has set
        ' HasData to True. The NoData event can then switch the report to the notice.
        HasData = True
    End Sub

    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This runs at report end, once the pages exist, and puts the root bookmark at the top of
        ' the first page.
        Document.Pages(0).AddBookmark(BookmarkRootText, 0.0!)
        MyBase.OnReportEnd(sender, e)
    End Sub
    Private Sub SiteEstimatesReport_NoData(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NoData
        ' Runs when the bound data yields no rows. Setting HasData to False hides the rows and
        ' building totals and shows the notice in NoDataHeader.
        HasData = False
    End Sub
End Class
End Namespace
