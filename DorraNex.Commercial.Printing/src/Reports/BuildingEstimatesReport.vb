Option Explicit On

Imports System.Data
Imports System.Runtime.InteropServices
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DorraNex.Commercial.Printing.Objects
Imports DorraNex.Commercial.Printing.Overlays
Imports BriroZo.ActiveReports.Reports

Namespace Reports
''' <summary>
''' Prints one building's cost estimates grouped by unit, with unit and building totals and optional
''' table-of-contents entries.
''' </summary>
Public Class BuildingEstimatesReport
    Inherits EnhancedReport

    ''' <summary>
    ''' Supplies TOCOptions.NarrativesTOCDepth, which the unit header, building footer and
    ''' report-end code read on every pass, so it must be non-Nothing whenever the report runs.
    ''' </summary>
    Public ReadOnly PrintOptions As PrintOptions
    ''' <summary>
    ''' Used in three places: the report Name, the building heading text and the root of every
    ''' bookmark path.
    ''' </summary>
    Public ReadOnly BuildingName As String
    ''' <summary>
    ''' Set once in the constructor and then shared by the unit, total and root bookmarks, so all of
    ''' them nest under the same path.
    ''' </summary>
    Private BookmarkRootText As String
    ''' <summary>
    ''' A field initializer runs right after the MyBase.New call, so this value is already set when
    ''' the constructor builds Name and BookmarkRootText.
    ''' </summary>
    Private ReportName As String = "Cost Estimates"

#Region " ActiveReports Designer generated code "

    ''' <summary>
    ''' Components is disposed only on an explicit Dispose (disposing True); the base class is
    ''' disposed in both cases.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not Components Is Nothing Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Prints one row of the filtered view per pass, so it only ever shows rows whose TotalCost is
    ''' above zero.
    ''' </summary>
    Private WithEvents NarrativeLineItem As DataDynamics.ActiveReports.Detail
    Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Groups on UnitIndex, and a new group starts each time that value changes from one row to the
    ''' next. Rows for one unit must therefore be adjacent in ReportData, or that unit prints as
    ''' several groups with several subtotals.
    ''' </summary>
    Private WithEvents UnitHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents UnitFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbUnitName As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbNarrativeSummary As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbTotalCost As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbCostPerUnit As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbUnits As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Has no DataField, so the whole view forms one building group, and tbBuildingTotal's SubTotal
    ''' adds up every printed row.
    ''' </summary>
    Private WithEvents BuildingHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents BuildingFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbTotalHeading As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbCostHeading As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbUnitsHeading As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbBuilding As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbBuildingTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents tbBuildingTotalLabel As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Hidden by default; OnReportStart shows it only when the filtered view is empty.
    ''' </summary>
    Private WithEvents NoDataHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents NoDataFooter As DataDynamics.ActiveReports.GroupFooter
    ''' <summary>
    ''' Bound to the NarrativeLineNumber column and printed beside each narrative summary.
    ''' </summary>
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    Private WithEvents lblUnitFooter_UnitName As DataDynamics.ActiveReports.Label
    Private WithEvents lblUnitFooter_TotalCost As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbUnitTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbNoData As DataDynamics.ActiveReports.TextBox
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BuildingEstimatesReport))
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.NarrativeLineItem = New DataDynamics.ActiveReports.Detail
        Me.tbNarrativeSummary = New DataDynamics.ActiveReports.TextBox
        Me.tbTotalCost = New DataDynamics.ActiveReports.TextBox
        Me.tbCostPerUnit = New DataDynamics.ActiveReports.TextBox
        Me.tbUnits = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.UnitHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbUnitName = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.tbTotalHeading = New DataDynamics.ActiveReports.TextBox
        Me.tbCostHeading = New DataDynamics.ActiveReports.TextBox
        Me.tbUnitsHeading = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.UnitFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.tbUnitTotal = New DataDynamics.ActiveReports.TextBox
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.lblUnitFooter_UnitName = New DataDynamics.ActiveReports.Label
        Me.lblUnitFooter_TotalCost = New DataDynamics.ActiveReports.TextBox
        Me.BuildingHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbBuilding = New DataDynamics.ActiveReports.TextBox
        Me.BuildingFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.tbBuildingTotal = New DataDynamics.ActiveReports.TextBox
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.tbBuildingTotalLabel = New DataDynamics.ActiveReports.TextBox
        Me.NoDataHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbNoData = New DataDynamics.ActiveReports.TextBox
        Me.NoDataFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.tbNarrativeSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCostPerUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnitName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTotalHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCostHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnitsHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnitTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitFooter_UnitName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitFooter_TotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuilding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBuildingTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ThisPageHeader
        '
        Me.ThisPageHeader.Height = 0.5!
        Me.ThisPageHeader.Name = "ThisPageHeader"
        '
        'NarrativeLineItem
        '
        Me.NarrativeLineItem.CanShrink = True
        Me.NarrativeLineItem.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNarrativeSummary, Me.tbTotalCost, Me.tbCostPerUnit, Me.tbUnits, Me.TextBox2})
        Me.NarrativeLineItem.Height = 0.6145833!
        Me.NarrativeLineItem.KeepTogether = True
        Me.NarrativeLineItem.Name = "NarrativeLineItem"
        '
        'tbNarrativeSummary
        '
        Me.tbNarrativeSummary.DataField = "NarrativeSummary"
        Me.tbNarrativeSummary.DistinctField = Nothing
        Me.tbNarrativeSummary.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbNarrativeSummary.Location = CType(resources.GetObject("tbNarrativeSummary.Location"), System.Drawing.PointF)
        Me.tbNarrativeSummary.Name = "tbNarrativeSummary"
        Me.tbNarrativeSummary.OutputFormat = Nothing
        Me.tbNarrativeSummary.Size = CType(resources.GetObject("tbNarrativeSummary.Size"), System.Drawing.SizeF)
        Me.tbNarrativeSummary.Text = "[NarrativeSummary]"
        '
        'tbTotalCost
        '
        Me.tbTotalCost.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbTotalCost.CanGrow = False
        Me.tbTotalCost.DataField = "TotalCost"
        Me.tbTotalCost.DistinctField = Nothing
        Me.tbTotalCost.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbTotalCost.Location = CType(resources.GetObject("tbTotalCost.Location"), System.Drawing.PointF)
        Me.tbTotalCost.Name = "tbTotalCost"
        Me.tbTotalCost.OutputFormat = "#,##0.00"
        Me.tbTotalCost.Size = CType(resources.GetObject("tbTotalCost.Size"), System.Drawing.SizeF)
        Me.tbTotalCost.Text = "[TotalCost]"
        '
        'tbCostPerUnit
        '
        Me.tbCostPerUnit.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbCostPerUnit.CanGrow = False
        Me.tbCostPerUnit.DataField = "CostPerUnit"
        Me.tbCostPerUnit.DistinctField = Nothing
        Me.tbCostPerUnit.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbCostPerUnit.Location = CType(resources.GetObject("tbCostPerUnit.Location"), System.Drawing.PointF)
        Me.tbCostPerUnit.Name = "tbCostPerUnit"
        Me.tbCostPerUnit.OutputFormat = "#,##0.00"
        Me.tbCostPerUnit.Size = CType(resources.GetObject("tbCostPerUnit.Size"), System.Drawing.SizeF)
        Me.tbCostPerUnit.Text = "[CostPerUnit]"
        '
        'tbUnits
        '
        Me.tbUnits.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbUnits.CanGrow = False
        Me.tbUnits.DataField = "Units"
        Me.tbUnits.DistinctField = Nothing
        Me.tbUnits.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbUnits.Location = CType(resources.GetObject("tbUnits.Location"), System.Drawing.PointF)
        Me.tbUnits.Name = "tbUnits"
        Me.tbUnits.OutputFormat = "#,##0.00"
        Me.tbUnits.Size = CType(resources.GetObject("tbUnits.Size"), System.Drawing.SizeF)
        Me.tbUnits.Text = "[Units]"
        '
        'TextBox2
        '
        Me.TextBox2.CanShrink = True
        Me.TextBox2.DataField = "NarrativeLineNumber"
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = Nothing
        Me.TextBox2.Size = CType(resources.GetObject("TextBox2.Size"), System.Drawing.SizeF)
        Me.TextBox2.Text = "[tbNarrativeLineNumber]"
        '
        'ThisPageFooter
        '
        Me.ThisPageFooter.Height = 0.5!
        Me.ThisPageFooter.Name = "ThisPageFooter"
        '
        'UnitHeader
        '
        Me.UnitHeader.CanShrink = True
        Me.UnitHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbUnitName, Me.Line2, Me.tbTotalHeading, Me.tbCostHeading, Me.tbUnitsHeading, Me.Line1, Me.Line3, Me.Line4, Me.TextBox3, Me.Line7, Me.TextBox4, Me.Line8})
        Me.UnitHeader.DataField = "UnitIndex"
        Me.UnitHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
        Me.UnitHeader.Height = 1.541667!
        Me.UnitHeader.Name = "UnitHeader"
        '
        'tbUnitName
        '
        Me.tbUnitName.DataField = "UnitName"
        Me.tbUnitName.DistinctField = Nothing
        Me.tbUnitName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUnitName.Location = CType(resources.GetObject("tbUnitName.Location"), System.Drawing.PointF)
        Me.tbUnitName.Name = "tbUnitName"
        Me.tbUnitName.OutputFormat = Nothing
        Me.tbUnitName.Size = CType(resources.GetObject("tbUnitName.Size"), System.Drawing.SizeF)
        Me.tbUnitName.Text = "[UnitName]"
        Me.tbUnitName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Line2
        '
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 6.5!
        Me.Line2.Y1 = 0.5104164!
        Me.Line2.Y2 = 0.5104164!
        '
        'tbTotalHeading
        '
        Me.tbTotalHeading.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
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
        Me.tbUnitsHeading.CanGrow = False
        Me.tbUnitsHeading.DistinctField = Nothing
        Me.tbUnitsHeading.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUnitsHeading.Location = CType(resources.GetObject("tbUnitsHeading.Location"), System.Drawing.PointF)
        Me.tbUnitsHeading.Name = "tbUnitsHeading"
        Me.tbUnitsHeading.OutputFormat = "#,##0.00"
        Me.tbUnitsHeading.Size = CType(resources.GetObject("tbUnitsHeading.Size"), System.Drawing.SizeF)
        Me.tbUnitsHeading.Text = "Units"
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 5.6!
        Me.Line1.X2 = 6.5!
        Me.Line1.Y1 = 0.7604172!
        Me.Line1.Y2 = 0.7604172!
        '
        'Line3
        '
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 4.8!
        Me.Line3.X2 = 5.5!
        Me.Line3.Y1 = 0.7604172!
        Me.Line3.Y2 = 0.7604172!
        '
        'Line4
        '
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 4.0!
        Me.Line4.X2 = 4.7!
        Me.Line4.Y1 = 0.7604172!
        Me.Line4.Y2 = 0.7604172!
        '
        'TextBox3
        '
        Me.TextBox3.CanGrow = False
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = "#,##0.00"
        Me.TextBox3.Size = CType(resources.GetObject("TextBox3.Size"), System.Drawing.SizeF)
        Me.TextBox3.Text = "Line"
        Me.TextBox3.Visible = False
        '
        'Line7
        '
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Visible = False
        Me.Line7.X1 = 0.0!
        Me.Line7.X2 = 0.5!
        Me.Line7.Y1 = 0.7604176!
        Me.Line7.Y2 = 0.7604176!
        '
        'TextBox4
        '
        Me.TextBox4.CanGrow = False
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = "#,##0.00"
        Me.TextBox4.Size = CType(resources.GetObject("TextBox4.Size"), System.Drawing.SizeF)
        Me.TextBox4.Text = "Summary"
        Me.TextBox4.Visible = False
        '
        'Line8
        '
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Visible = False
        Me.Line8.X1 = 0.6041666!
        Me.Line8.X2 = 3.904167!
        Me.Line8.Y1 = 0.7604176!
        Me.Line8.Y2 = 0.7604176!
        '
        'UnitFooter
        '
        Me.UnitFooter.CanShrink = True
        Me.UnitFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbUnitTotal, Me.Line5, Me.lblUnitFooter_UnitName, Me.lblUnitFooter_TotalCost})
        Me.UnitFooter.Height = 1.302083!
        Me.UnitFooter.KeepTogether = True
        Me.UnitFooter.Name = "UnitFooter"
        '
        'tbUnitTotal
        '
        Me.tbUnitTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbUnitTotal.CanGrow = False
        Me.tbUnitTotal.DistinctField = Nothing
        Me.tbUnitTotal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUnitTotal.Location = CType(resources.GetObject("tbUnitTotal.Location"), System.Drawing.PointF)
        Me.tbUnitTotal.Name = "tbUnitTotal"
        Me.tbUnitTotal.OutputFormat = "#,##0.00"
        Me.tbUnitTotal.Size = CType(resources.GetObject("tbUnitTotal.Size"), System.Drawing.SizeF)
        Me.tbUnitTotal.Text = "[tbUnitTotal]"
        '
        'Line5
        '
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 4.0!
        Me.Line5.X2 = 6.5!
        Me.Line5.Y1 = 0.1!
        Me.Line5.Y2 = 0.1!
        '
        'lblUnitFooter_UnitName
        '
        Me.lblUnitFooter_UnitName.DataField = "UnitName"
        Me.lblUnitFooter_UnitName.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblUnitFooter_UnitName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUnitFooter_UnitName.HyperLink = Nothing
        Me.lblUnitFooter_UnitName.Location = CType(resources.GetObject("lblUnitFooter_UnitName.Location"), System.Drawing.PointF)
        Me.lblUnitFooter_UnitName.Name = "lblUnitFooter_UnitName"
        Me.lblUnitFooter_UnitName.Size = CType(resources.GetObject("lblUnitFooter_UnitName.Size"), System.Drawing.SizeF)
        Me.lblUnitFooter_UnitName.Text = "[UnitName]"
        Me.lblUnitFooter_UnitName.Visible = False
        '
        'lblUnitFooter_TotalCost
        '
        Me.lblUnitFooter_TotalCost.DataField = "TotalCost"
        Me.lblUnitFooter_TotalCost.DistinctField = Nothing
        Me.lblUnitFooter_TotalCost.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblUnitFooter_TotalCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUnitFooter_TotalCost.Location = CType(resources.GetObject("lblUnitFooter_TotalCost.Location"), System.Drawing.PointF)
        Me.lblUnitFooter_TotalCost.Name = "lblUnitFooter_TotalCost"
        Me.lblUnitFooter_TotalCost.OutputFormat = "#,##0.00"
        Me.lblUnitFooter_TotalCost.Size = CType(resources.GetObject("lblUnitFooter_TotalCost.Size"), System.Drawing.SizeF)
        Me.lblUnitFooter_TotalCost.SummaryGroup = "UnitHeader"
        Me.lblUnitFooter_TotalCost.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.lblUnitFooter_TotalCost.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.lblUnitFooter_TotalCost.Text = "[Sum(TotalCost)]"
        Me.lblUnitFooter_TotalCost.Visible = False
        '
        'BuildingHeader
        '
        Me.BuildingHeader.CanShrink = True
        Me.BuildingHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbBuilding})
        Me.BuildingHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.FirstDetail
        Me.BuildingHeader.Height = 0.5!
        Me.BuildingHeader.Name = "BuildingHeader"
        '
        'tbBuilding
        '
        Me.tbBuilding.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbBuilding.CanShrink = True
        Me.tbBuilding.DistinctField = Nothing
        Me.tbBuilding.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.tbBuilding.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbBuilding.Location = CType(resources.GetObject("tbBuilding.Location"), System.Drawing.PointF)
        Me.tbBuilding.Name = "tbBuilding"
        Me.tbBuilding.OutputFormat = Nothing
        Me.tbBuilding.Size = CType(resources.GetObject("tbBuilding.Size"), System.Drawing.SizeF)
        Me.tbBuilding.Text = "Group Header"
        '
        'BuildingFooter
        '
        Me.BuildingFooter.CanShrink = True
        Me.BuildingFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbBuildingTotal, Me.Line6, Me.tbBuildingTotalLabel})
        Me.BuildingFooter.Height = 0.75!
        Me.BuildingFooter.KeepTogether = True
        Me.BuildingFooter.Name = "BuildingFooter"
        '
        'tbBuildingTotal
        '
        Me.tbBuildingTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbBuildingTotal.CanGrow = False
        Me.tbBuildingTotal.DataField = "TotalCost"
        Me.tbBuildingTotal.DistinctField = Nothing
        Me.tbBuildingTotal.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBuildingTotal.Location = CType(resources.GetObject("tbBuildingTotal.Location"), System.Drawing.PointF)
        Me.tbBuildingTotal.Name = "tbBuildingTotal"
        Me.tbBuildingTotal.OutputFormat = "#,##0.00"
        Me.tbBuildingTotal.Size = CType(resources.GetObject("tbBuildingTotal.Size"), System.Drawing.SizeF)
        Me.tbBuildingTotal.SummaryGroup = "BuildingHeader"
        Me.tbBuildingTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.tbBuildingTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.tbBuildingTotal.Text = "[Sum(TotalCost)]"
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
        'tbBuildingTotalLabel
        '
        Me.tbBuildingTotalLabel.CanGrow = False
        Me.tbBuildingTotalLabel.DistinctField = Nothing
        Me.tbBuildingTotalLabel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBuildingTotalLabel.Location = CType(resources.GetObject("tbBuildingTotalLabel.Location"), System.Drawing.PointF)
        Me.tbBuildingTotalLabel.Name = "tbBuildingTotalLabel"
        Me.tbBuildingTotalLabel.OutputFormat = "#,##0.00"
        Me.tbBuildingTotalLabel.Size = CType(resources.GetObject("tbBuildingTotalLabel.Size"), System.Drawing.SizeF)
        Me.tbBuildingTotalLabel.Text = "Total for Building"
        '
        'NoDataHeader
        '
        Me.NoDataHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNoData})
        Me.NoDataHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
        Me.NoDataHeader.Height = 1.0!
        Me.NoDataHeader.Name = "NoDataHeader"
        Me.NoDataHeader.Visible = False
        '
        'tbNoData
        '
        Me.tbNoData.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbNoData.CanGrow = False
        Me.tbNoData.DistinctField = Nothing
        Me.tbNoData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNoData.ForeColor = System.Drawing.Color.Maroon
        Me.tbNoData.Location = CType(resources.GetObject("tbNoData.Location"), System.Drawing.PointF)
        Me.tbNoData.Name = "tbNoData"
        Me.tbNoData.OutputFormat = "#,##0.00"
        Me.tbNoData.Size = CType(resources.GetObject("tbNoData.Size"), System.Drawing.SizeF)
        Me.tbNoData.Text = "No estimates reported for this building"
        Me.tbNoData.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Bottom
        '
        'NoDataFooter
        '
        Me.NoDataFooter.Height = 0.0!
        Me.NoDataFooter.Name = "NoDataFooter"
        Me.NoDataFooter.Visible = False
        '
        'BuildingEstimatesReport
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.BuildingHeader)
        Me.Sections.Add(Me.NoDataHeader)
        Me.Sections.Add(Me.UnitHeader)
        Me.Sections.Add(Me.NarrativeLineItem)
        Me.Sections.Add(Me.UnitFooter)
        Me.Sections.Add(Me.NoDataFooter)
        Me.Sections.Add(Me.BuildingFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        CType(Me.tbNarrativeSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTotalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCostPerUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnitName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTotalHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCostHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnitsHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnitTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitFooter_UnitName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitFooter_TotalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuilding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBuildingTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

#Region " Report Initialization "

    ''' <summary>
    ''' This overload has no common header or footer.
    ''' </summary>
    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal BuildingName As String, ByVal ReportData As DataTable)
        ' Passes Nothing for both the common header and footer and otherwise behaves like the full
        ' constructor.
        Me.New(PrintOptions, Nothing, Nothing, BuildingName, ReportData)
    End Sub

    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal CommonHeader As CommonHeader, ByVal CommonFooter As CommonFooter, ByVal BuildingName As String, ByVal ReportData As DataTable)
        MyBase.New(CStr(Nothing), CommonHeader, CommonFooter)

        Dim ReportView As DataView

        Me.PrintOptions = PrintOptions
        ' For building "North" this gives "North: Cost Estimates", the same text
        ' BuildingHeader_Format prints as the heading.
        Me.Name = String.Format("{0}: {1}", BuildingName, ReportName)

        InitializeComponent()

        ' The bookmarks come only from the Format handlers and OnReportEnd, and only when
        ' NarrativesTOCDepth is positive.
        Me.AddDefaultBookmark = False

        Me.BuildingName = BuildingName
        ' For example, building "North" gives "Buildings\North\Cost Estimates", the root for every
        ' bookmark this report adds.
        BookmarkRootText = String.Format("Buildings\{0}\{1}", BuildingName, ReportName)

        'strip out all the units that have a zero total cost
        ReportView = New DataView(ReportData)
        ' Only rows with a positive TotalCost are printed, so zero and negative estimates never
        ' reach the unit groups or the totals.
        ReportView.RowFilter = "[TotalCost] > 0"
        ' OnReportStart casts DataSource back to DataView to count rows, so this must stay a
        ' DataView.
        Me.DataSource = ReportView
    End Sub

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim HasData As Boolean

        ' The base start logic runs before section visibility is decided here.
        MyBase.OnReportStart(sender, e)

        'hide the unit sections if there is no data

        HasData = CType(Me.DataSource, DataView).Count > 0

        ' The DataSource must still be the DataView set in the constructor, or the cast above
        ' fails. An empty view shows only the no-data notice, and the building total is hidden
        ' instead of printing zero.
        Me.NoDataHeader.Visible = Not HasData
        Me.UnitHeader.Visible = HasData
        Me.NarrativeLineItem.Visible = HasData
        Me.UnitFooter.Visible = HasData
        Me.BuildingFooter.Visible = HasData

        SpanControls(Me.tbNoData)
    End Sub
#End Region

    Private Sub BuildingHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildingHeader.Format
        ' The heading is rebuilt on every format pass from the fields, so it ignores the
        ' placeholder text set in the designer.
        Me.tbBuilding.Text = String.Format("{0}: {1}", Me.BuildingName, ReportName)
    End Sub

    ''' <summary>
    ''' Runs once per UnitIndex group. The bound tbUnitName already holds that unit's name, so each
    ''' bookmark is labelled with its own unit.
    ''' </summary>
    Private Sub UnitHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitHeader.Format
        If PrintOptions.TOCOptions.NarrativesTOCDepth > 0 Then
            ' The bookmark path nests each unit under BookmarkRootText, using backslashes as level
            ' separators. A unit name containing a backslash adds extra levels.
            Me.UnitHeader.AddBookmark(String.Format("{0}\{1}", Me.BookmarkRootText, Me.tbUnitName.Text))
        End If
    End Sub

    ''' <summary>
    ''' Worked example: unit "Roof" with rows of 1,200.00 and 300.00 gives "Roof Total:  1,500.00",
    ''' with two spaces before the amount.
    ''' </summary>
    Private Sub UnitFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitFooter.Format
        ' The unit name and subtotal come from hidden boxes. The subtotal sums TotalCost over each
        ' UnitHeader group, so hiding those boxes keeps the values but removing them breaks this
        ' line.
        Me.tbUnitTotal.Text = String.Format("{0} Total:  {1}", Me.lblUnitFooter_UnitName.Text, Me.lblUnitFooter_TotalCost.Text)
    End Sub

    Private Sub BuildingFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildingFooter.Format
        If PrintOptions.TOCOptions.NarrativesTOCDepth > 0 Then
            ' For building "North" the entry is "Buildings\North\Cost Estimates\Total", placed
            ' beside the unit entries under the same root.
            Me.BuildingFooter.AddBookmark(String.Format("{0}\{1}", Me.BookmarkRootText, "Total"))
        End If
    End Sub

    ''' <summary>
    ''' The root bookmark is added after all section bookmarks exist, once the document has its
    ''' pages.
    ''' </summary>
    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        If PrintOptions.TOCOptions.NarrativesTOCDepth > 0 Then
            ' The root entry is added when the report ends, pointing to the top of the first page.
            ' Pages(0) assumes at least one page was rendered.
            Me.Document.Pages(0).AddBookmark(Me.BookmarkRootText, 0.0!)
        End If

        ' The base end logic runs only after the root bookmark has been added to the first page.
        MyBase.OnReportEnd(sender, e)
    End Sub

End Class
End Namespace
