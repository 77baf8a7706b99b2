' Prints cost line items grouped by the EstimateType field, each row showing description, units,
' unit cost and total cost to two decimals. When each group ends, the footer's Format handler
' joins a hidden type label and a hidden subtotal of TotalCost into one bold visible total line.
' The constructor stores print options and turns off the default bookmark before building the
' layout. Data is supplied as a DataView.
Imports System.ComponentModel
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Commercial.Printing.Objects

Namespace Reports
Public Class ProbableCostDetails
Inherits EnhancedReport

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on explicit disposal, but the base is always
        ' called.
        If disposing AndAlso Not (Me.Components Is Nothing) Then
            Me.Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer'

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ProbableCostDetails))
        Me.ProbableCostLineItem = New DataDynamics.ActiveReports.Detail
        Me.tbDescription = New DataDynamics.ActiveReports.TextBox
        Me.tbTotalCost = New DataDynamics.ActiveReports.TextBox
        Me.tbUnitCost = New DataDynamics.ActiveReports.TextBox
        Me.tbUnits = New DataDynamics.ActiveReports.TextBox
        Me.EstimateTypeHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.EstimateTypeFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.tbEstimateTypeTotal = New DataDynamics.ActiveReports.TextBox
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.EstimateTypeFooter_Type = New DataDynamics.ActiveReports.Label
        Me.EstimateTypeFooter_TotalCost = New DataDynamics.ActiveReports.TextBox
        CType(Me.tbDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnitCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEstimateTypeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EstimateTypeFooter_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EstimateTypeFooter_TotalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ProbableCostLineItem
        '
        Me.ProbableCostLineItem.CanShrink = True
        Me.ProbableCostLineItem.ColumnSpacing = 0.0!
        Me.ProbableCostLineItem.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbDescription, Me.tbTotalCost, Me.tbUnitCost, Me.tbUnits})
        Me.ProbableCostLineItem.Height = 0.3645833!
        Me.ProbableCostLineItem.KeepTogether = True
        Me.ProbableCostLineItem.Name = "ProbableCostLineItem"
        '
        'tbDescription
        '
        Me.tbDescription.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbDescription.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbDescription.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbDescription.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbDescription.DataField = "Description"
        Me.tbDescription.DistinctField = Nothing
        Me.tbDescription.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbDescription.Location = CType(resources.GetObject("tbDescription.Location"), System.Drawing.PointF)
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.OutputFormat = Nothing
        Me.tbDescription.Size = CType(resources.GetObject("tbDescription.Size"), System.Drawing.SizeF)
        Me.tbDescription.Text = "[Description]"
        '
        'tbTotalCost
        '
        Me.tbTotalCost.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbTotalCost.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTotalCost.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTotalCost.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTotalCost.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        'tbUnitCost
        '
        Me.tbUnitCost.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbUnitCost.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitCost.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitCost.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitCost.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnitCost.CanGrow = False
        Me.tbUnitCost.DataField = "UnitCost"
        Me.tbUnitCost.DistinctField = Nothing
        Me.tbUnitCost.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tbUnitCost.Location = CType(resources.GetObject("tbUnitCost.Location"), System.Drawing.PointF)
        Me.tbUnitCost.Name = "tbUnitCost"
        Me.tbUnitCost.OutputFormat = "#,##0.00"
        Me.tbUnitCost.Size = CType(resources.GetObject("tbUnitCost.Size"), System.Drawing.SizeF)
        Me.tbUnitCost.Text = "[UnitCost]"
        '
        'tbUnits
        '
        Me.tbUnits.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbUnits.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnits.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnits.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbUnits.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        'EstimateTypeHeader
        '
        Me.EstimateTypeHeader.CanShrink = True
        Me.EstimateTypeHeader.DataField = "EstimateType"
        Me.EstimateTypeHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
        Me.EstimateTypeHeader.Height = 0.0!
        Me.EstimateTypeHeader.Name = "EstimateTypeHeader"
        '
        'EstimateTypeFooter
        '
        Me.EstimateTypeFooter.CanShrink = True
        Me.EstimateTypeFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbEstimateTypeTotal, Me.Line5, Me.EstimateTypeFooter_Type, Me.EstimateTypeFooter_TotalCost})
        Me.EstimateTypeFooter.Height = 0.8854167!
        Me.EstimateTypeFooter.KeepTogether = True
        Me.EstimateTypeFooter.Name = "EstimateTypeFooter"
        '
        'tbEstimateTypeTotal
        '
        Me.tbEstimateTypeTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbEstimateTypeTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbEstimateTypeTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbEstimateTypeTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbEstimateTypeTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbEstimateTypeTotal.CanGrow = False
        Me.tbEstimateTypeTotal.DistinctField = Nothing
        Me.tbEstimateTypeTotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEstimateTypeTotal.Location = CType(resources.GetObject("tbEstimateTypeTotal.Location"), System.Drawing.PointF)
        Me.tbEstimateTypeTotal.Name = "tbEstimateTypeTotal"
        Me.tbEstimateTypeTotal.OutputFormat = "#,##0.00"
        Me.tbEstimateTypeTotal.Size = CType(resources.GetObject("tbEstimateTypeTotal.Size"), System.Drawing.SizeF)
        Me.tbEstimateTypeTotal.Text = "[tbEstimateTypeTotal]"
        '
        'Line5
        '
        Me.Line5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line5.LineColor = System.Drawing.Color.DarkGray
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 3.0!
        Me.Line5.X2 = 5.5!
        Me.Line5.Y1 = 0.1!
        Me.Line5.Y2 = 0.1!
        '
        'EstimateTypeFooter_Type
        '
        Me.EstimateTypeFooter_Type.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_Type.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_Type.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_Type.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_Type.DataField = "Type"
        Me.EstimateTypeFooter_Type.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.EstimateTypeFooter_Type.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EstimateTypeFooter_Type.HyperLink = Nothing
        Me.EstimateTypeFooter_Type.Location = CType(resources.GetObject("EstimateTypeFooter_Type.Location"), System.Drawing.PointF)
        Me.EstimateTypeFooter_Type.Name = "EstimateTypeFooter_Type"
        Me.EstimateTypeFooter_Type.Size = CType(resources.GetObject("EstimateTypeFooter_Type.Size"), System.Drawing.SizeF)
        Me.EstimateTypeFooter_Type.Text = "[Type]"
        Me.EstimateTypeFooter_Type.Visible = False
        '
        'EstimateTypeFooter_TotalCost
        '
        Me.EstimateTypeFooter_TotalCost.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_TotalCost.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_TotalCost.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_TotalCost.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.EstimateTypeFooter_TotalCost.DataField = "TotalCost"
        Me.EstimateTypeFooter_TotalCost.DistinctField = Nothing
        Me.EstimateTypeFooter_TotalCost.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.EstimateTypeFooter_TotalCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.EstimateTypeFooter_TotalCost.Location = CType(resources.GetObject("EstimateTypeFooter_TotalCost.Location"), System.Drawing.PointF)
        Me.EstimateTypeFooter_TotalCost.Name = "EstimateTypeFooter_TotalCost"
        Me.EstimateTypeFooter_TotalCost.OutputFormat = "#,##0.00"
        Me.EstimateTypeFooter_TotalCost.Size = CType(resources.GetObject("EstimateTypeFooter_TotalCost.Size"), System.Drawing.SizeF)
        Me.EstimateTypeFooter_TotalCost.SummaryGroup = "EstimateTypeHeader"
        Me.EstimateTypeFooter_TotalCost.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.None
        Me.EstimateTypeFooter_TotalCost.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.EstimateTypeFooter_TotalCost.Text = "[Sum(TotalCost)]"
        Me.EstimateTypeFooter_TotalCost.Visible = False
        '
        'ProbableCostDetails
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.5!
        Me.Sections.Add(Me.EstimateTypeHeader)
        Me.Sections.Add(Me.ProbableCostLineItem)
        Me.Sections.Add(Me.EstimateTypeFooter)
        CType(Me.tbDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTotalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnitCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEstimateTypeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EstimateTypeFooter_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EstimateTypeFooter_TotalCost, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Public Sub New(ByVal PrintOptions As PrintOptions)
        MyBase.new("ProbableCostDetails")
        Me.PrintOptions = PrintOptions

        Me.AddDefaultBookmark = False

        InitializeComponent()

        Me.AutoSizeDesignerWidth = False
    End Sub
    Private WithEvents tbTotalCost As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbUnits As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents tbDescription As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbUnitCost As DataDynamics.ActiveReports.TextBox
    Private WithEvents ProbableCostLineItem As DataDynamics.ActiveReports.Detail
    Private WithEvents EstimateTypeHeader As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents EstimateTypeFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents tbEstimateTypeTotal As DataDynamics.ActiveReports.TextBox
    Private WithEvents EstimateTypeFooter_TotalCost As DataDynamics.ActiveReports.TextBox
    Private WithEvents EstimateTypeFooter_Type As DataDynamics.ActiveReports.Label


    Public ReadOnly PrintOptions As PrintOptions
    Public ReadOnly BuildingName As String

    Private BookmarkRootText As String
    Private ReportName As String = "Cost Estimates"

    Private Sub EstimateTypeFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstimateTypeFooter.Format
        ' Reads the hidden controls' text, so the group's Type value and TotalCost subtotal must
        ' already be filled in when Format runs; for example, type "Labor" with a subtotal of
        ' 1,250.00 gives "Total Labor:  1,250.00".
        tbEstimateTypeTotal.Text = String.Format("Total {0}:  {1}", EstimateTypeFooter_Type.Text, EstimateTypeFooter_TotalCost.Text)
    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property DataSource() As DataView
        Get
            ' Returns Nothing when no source is set, and the cast fails if the base source is not
            ' a DataView.
            Return CType(MyBase.DataSource, DataView)
        End Get
        Set(ByVal Value As DataView)
            MyBase.DataSource = Value
        End Set
    End Property

End Class
End Namespace
