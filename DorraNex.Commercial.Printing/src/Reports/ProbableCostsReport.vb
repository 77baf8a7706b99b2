' Builds a report of probable costs grouped by the main table's Type column. Each detail row
' embeds a ProbableCostDetails sub-report fed from a second table. The constructor stores and
' sorts that second table and attaches the sub-report after the designer setup. OnReportStart
' sizes the sub-report and hides the detail and footer sections when the main table is empty. Each
' detail Format then filters the second table's shared DefaultView by the row's Type and shows
' either the sub-report or the "No costs reported" text.
Imports BriroZo.ActiveReports.Reports
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports BriroZo

Namespace Reports
Public Class ProbableCostsReport
    Inherits EnhancedReport

    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents tbTotalHeading As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbCostHeading As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbUnitsHeading As DataDynamics.ActiveReports.TextBox
    Private WithEvents ProbableCostLineItem As DataDynamics.ActiveReports.Detail
    Private WithEvents EstimateTypeHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents EstimateTypeFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbNoData As DataDynamics.ActiveReports.TextBox
    Private WithEvents srvDetails As DataDynamics.ActiveReports.SubReport
    Private WithEvents tbType As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Hidden text box bound to Type. Its text is read at each detail Format to choose which
    ''' sub-report rows to show.
    ''' </summary>
    Private WithEvents ProbableCostLineItem_Type As DataDynamics.ActiveReports.TextBox

#Region "Public Members"
    Public ReadOnly PrintOptions As DorraNex.Commercial.Printing.Objects.PrintOptions
    Public ReadOnly BuildingName As String

    Private ReadOnly DetailsSubReport As ProbableCostDetails
    ''' <summary>
    ''' Only this table's DefaultView is handed to the sub-report, and its RowFilter is rewritten
    ''' for every detail row.
    ''' </summary>
    Private ReadOnly SubReportData As DorraNex.Common.DataSets.ProbableCostsDataSet.ProbableCostsDataTable
    Private BookmarkRootText As String
#End Region

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Components IsNot Nothing Then
            Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ProbableCostsReport))
        Me.ProbableCostLineItem = New DataDynamics.ActiveReports.Detail
        Me.srvDetails = New DataDynamics.ActiveReports.SubReport
        Me.tbNoData = New DataDynamics.ActiveReports.TextBox
        Me.ProbableCostLineItem_Type = New DataDynamics.ActiveReports.TextBox
        Me.EstimateTypeHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbType = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.tbTotalHeading = New DataDynamics.ActiveReports.TextBox
        Me.tbCostHeading = New DataDynamics.ActiveReports.TextBox
        Me.tbUnitsHeading = New DataDynamics.ActiveReports.TextBox
        Me.EstimateTypeFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProbableCostLineItem_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTotalHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCostHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnitsHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ProbableCostLineItem
        '
        Me.ProbableCostLineItem.CanShrink = True
        Me.ProbableCostLineItem.ColumnSpacing = 0.0!
        Me.ProbableCostLineItem.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.srvDetails, Me.tbNoData, Me.ProbableCostLineItem_Type})
        Me.ProbableCostLineItem.Height = 1.46875!
        Me.ProbableCostLineItem.KeepTogether = True
        Me.ProbableCostLineItem.Name = "ProbableCostLineItem"
        '
        'srvDetails
        '
        Me.srvDetails.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvDetails.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvDetails.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvDetails.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.srvDetails.CloseBorder = False
        Me.srvDetails.Location = CType(resources.GetObject("srvDetails.Location"), System.Drawing.PointF)
        Me.srvDetails.Name = "srvDetails"
        Me.srvDetails.Report = Nothing
        Me.srvDetails.ReportName = "SubReport1"
        Me.srvDetails.Size = CType(resources.GetObject("srvDetails.Size"), System.Drawing.SizeF)
        Me.srvDetails.Visible = False
        '
        'tbNoData
        '
        Me.tbNoData.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbNoData.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbNoData.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbNoData.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbNoData.CanShrink = True
        Me.tbNoData.DistinctField = Nothing
        Me.tbNoData.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbNoData.ForeColor = System.Drawing.Color.Maroon
        Me.tbNoData.Location = CType(resources.GetObject("tbNoData.Location"), System.Drawing.PointF)
        Me.tbNoData.Name = "tbNoData"
        Me.tbNoData.OutputFormat = "#,##0.00"
        Me.tbNoData.Size = CType(resources.GetObject("tbNoData.Size"), System.Drawing.SizeF)
        Me.tbNoData.Text = "No costs reported"
        Me.tbNoData.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'ProbableCostLineItem_Type
        '
        Me.ProbableCostLineItem_Type.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ProbableCostLineItem_Type.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ProbableCostLineItem_Type.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ProbableCostLineItem_Type.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ProbableCostLineItem_Type.DataField = "Type"
        Me.ProbableCostLineItem_Type.DistinctField = Nothing
        Me.ProbableCostLineItem_Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProbableCostLineItem_Type.ForeColor = System.Drawing.Color.Purple
        Me.ProbableCostLineItem_Type.Location = CType(resources.GetObject("ProbableCostLineItem_Type.Location"), System.Drawing.PointF)
        Me.ProbableCostLineItem_Type.Name = "ProbableCostLineItem_Type"
        Me.ProbableCostLineItem_Type.OutputFormat = Nothing
        Me.ProbableCostLineItem_Type.Size = CType(resources.GetObject("ProbableCostLineItem_Type.Size"), System.Drawing.SizeF)
        Me.ProbableCostLineItem_Type.Text = "[Type]"
        Me.ProbableCostLineItem_Type.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Top
        Me.ProbableCostLineItem_Type.Visible = False
        '
        'EstimateTypeHeader
        '
        Me.EstimateTypeHeader.CanShrink = True
        Me.EstimateTypeHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbType, Me.Line2, Me.tbTotalHeading, Me.tbCostHeading, Me.tbUnitsHeading})
        Me.EstimateTypeHeader.DataField = "Type"
        Me.EstimateTypeHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.EstimateTypeHeader.Height = 0.6145833!
        Me.EstimateTypeHeader.Name = "EstimateTypeHeader"
        '
        'tbType
        '
        Me.tbType.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbType.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbType.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbType.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbType.DataField = "Type"
        Me.tbType.DistinctField = Nothing
        Me.tbType.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbType.Location = CType(resources.GetObject("tbType.Location"), System.Drawing.PointF)
        Me.tbType.Name = "tbType"
        Me.tbType.OutputFormat = Nothing
        Me.tbType.Size = CType(resources.GetObject("tbType.Size"), System.Drawing.SizeF)
        Me.tbType.Text = "[Type]"
        Me.tbType.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Top
        '
        'Line2
        '
        Me.Line2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 5.5!
        Me.Line2.Y1 = 0.52!
        Me.Line2.Y2 = 0.52!
        '
        'tbTotalHeading
        '
        Me.tbTotalHeading.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbTotalHeading.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTotalHeading.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTotalHeading.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTotalHeading.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTotalHeading.CanGrow = False
        Me.tbTotalHeading.DistinctField = Nothing
        Me.tbTotalHeading.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotalHeading.Location = CType(resources.GetObject("tbTotalHeading.Location"), System.Drawing.PointF)
        Me.tbTotalHeading.Name = "tbTotalHeading"
        Me.tbTotalHeading.OutputFormat = "#,##0.00"
        Me.tbTotalHeading.Size = CType(resources.GetObject("tbTotalHeading.Size"), System.Drawing.SizeF)
        Me.tbTotalHeading.Text = "Total Cost"
        '
        'tbCostHeading
        '
        Me.tbCostHeading.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbCostHeading.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCostHeading.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCostHeading.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCostHeading.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCostHeading.CanGrow = False
        Me.tbCostHeading.DistinctField = Nothing
        Me.tbCostHeading.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCostHeading.Location = CType(resources.GetObject("tbCostHeading.Location"), System.Drawing.PointF)
        Me.tbCostHeading.Name = "tbCostHeading"
        Me.tbCostHeading.OutputFormat = "#,##0.00"
        Me.tbCostHeading.Size = CType(resources.GetObject("tbCostHeading.Size"), System.Drawing.SizeF)
        Me.tbCostHeading.Text = "Cost/Unit"
        '
        'tbUnitsHeading
        '
        Me.tbUnitsHeading.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbUnitsHeading.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitsHeading.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitsHeading.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitsHeading.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitsHeading.CanGrow = False
        Me.tbUnitsHeading.DistinctField = Nothing
        Me.tbUnitsHeading.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUnitsHeading.Location = CType(resources.GetObject("tbUnitsHeading.Location"), System.Drawing.PointF)
        Me.tbUnitsHeading.Name = "tbUnitsHeading"
        Me.tbUnitsHeading.OutputFormat = "#,##0.00"
        Me.tbUnitsHeading.Size = CType(resources.GetObject("tbUnitsHeading.Size"), System.Drawing.SizeF)
        Me.tbUnitsHeading.Text = "Units"
        '
        'EstimateTypeFooter
        '
        Me.EstimateTypeFooter.CanShrink = True
        Me.EstimateTypeFooter.Height = 0.0!
        Me.EstimateTypeFooter.KeepTogether = True
        Me.EstimateTypeFooter.Name = "EstimateTypeFooter"
        '
        'ProbableCostsReport
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.5!
        Me.Sections.Add(Me.EstimateTypeHeader)
        Me.Sections.Add(Me.ProbableCostLineItem)
        Me.Sections.Add(Me.EstimateTypeFooter)
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProbableCostLineItem_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTotalHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCostHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnitsHeading, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Constructor"
    Public Sub New(ByVal PrintOptions As DorraNex.Commercial.Printing.Objects.PrintOptions, ByVal ReportData As DataTable, ByVal SubReportData As DataTable)
        ' PrintOptions is used here before anything else, so passing Nothing fails at once.
        MyBase.New(PrintOptions.ExecutiveSummaryOptions.ProbableCostsTitle)

        'Store print options for use later on
        Me.PrintOptions = PrintOptions

        'Disable the default bookmarking
        Me.AddDefaultBookmark = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Assign the sub report datasource
        Me.SubReportData = CType(SubReportData, DorraNex.Common.DataSets.ProbableCostsDataSet.ProbableCostsDataTable)

        'Set the default sort for the sub report data (we'll filter it later based on type)
        Me.SubReportData.DefaultView.Sort = "[Type], [Description]"

        'Assign the datasource
        Me.DataSource = ReportData

        'Tell the report not to adjust the width of the report designer window
        Me.AutoSizeDesignerWidth = False

        'Create the sub report
        DetailsSubReport = New ProbableCostDetails(PrintOptions)
        ' This must come after InitializeComponent, which sets srvDetails.Report to Nothing.
        srvDetails.Report = DetailsSubReport

    End Sub

#End Region


#Region "Overridden Methods"

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim HasRows As Boolean

        ' The group header's visibility is never changed, so it still prints when the main table
        ' is empty.
        MyBase.OnReportStart(sender, e)

        'Handle the control spanning
        SpanControls(srvDetails, tbNoData)

        'Set the width of the sub report
        DetailsSubReport.PrintWidth = srvDetails.Width

        'Determine if we have any values
        HasRows = (CType(Me.DataSource, DataTable).Rows.Count > 0)

        'Show/hide the sections based on rows in the report datasource
        Me.ProbableCostLineItem.Visible = HasRows
        Me.EstimateTypeFooter.Visible = HasRows
    End Sub

    Private Sub ProbableCostLineItem_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProbableCostLineItem.Format
        Dim Rows As Integer

        'Reset the datasource
        DetailsSubReport.DataSource = Nothing

        'Filter the data
        Me.SubReportData.DefaultView.RowFilter = String.Format("[Type] = '{0}'", If(ProbableCostLineItem_Type.Text, String.Empty).Replace("'", "''"))
        ' Quotes are doubled so the filter stays valid: for example, "Owner's" becomes [Type] =
        ' 'Owner''s'. A Nothing text filters on ''.
        Rows = Me.SubReportData.DefaultView.Count

        'Determine if we have rows
        If Rows = 0 Then
            ' The data source was cleared above, so a type with no rows cannot reuse the rows of
            ' the previous type.
            Me.tbNoData.Visible = True
            Me.srvDetails.Visible = False
        Else
            ' The sub-report binds to the live view, so its rows are those left by the filter just
            ' set.
            DetailsSubReport.DataSource = Me.SubReportData.DefaultView
            Me.tbNoData.Visible = False
            Me.srvDetails.Visible = True
        End If
    End Sub


#End Region

End Class
End Namespace
