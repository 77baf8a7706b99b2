' Lays out a table of contents as an ActiveReports report whose rows come from the TOCItems table.
' The main constructor builds the sections in InitializeComponent and then binds the report to the
' table's sorted DefaultView. At report start, the base start-up runs first. A self-referencing
' column is then appended to the table, the title is set from the report name, and the header
' controls are spanned and aligned to the print width. As each detail section formats, the hidden
' DataRow label yields the current TOCItemsRow. Its text is indented by level and sized to fit,
' and its page number is placed straight after it and stretched to the right edge.
Imports System.ComponentModel
Imports System.Drawing

Imports DD = DataDynamics
Imports DD_AR = DataDynamics.ActiveReports
Imports DD_ARDoc = DataDynamics.ActiveReports.Document
Imports DD_ARDataBinder = DataDynamics.ActiveReports.DataBinding.DataBinder


Namespace Reports
Public Class TOCReport
    Inherits EnhancedReport

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    ''' <remarks>
    ''' Do not modify the following method.
    ''' </remarks>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is disposed only on an explicit Dispose call, but the base Dispose runs in
        ' both cases.
        If disposing AndAlso (Not Components Is Nothing) Then
            Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents ThisPageHeader As DD_AR.PageHeader
    Private WithEvents ThisDetail As DD_AR.Detail
    Private WithEvents ThisPageFooter As DD_AR.PageFooter
    Private WithEvents TOCFooter As DD_AR.GroupFooter
    Private WithEvents TOCHeader As DD_AR.GroupHeader
    Private WithEvents tbReportName As DD_AR.TextBox
    Private WithEvents tbItemHeading As DD_AR.TextBox
    Private WithEvents ReportTitle As DD_AR.GroupHeader
    Private WithEvents ReportTitleFooter As DD_AR.GroupFooter
    Private WithEvents tbPageNoHeading As DD_AR.TextBox
    Private WithEvents TOCHeaderLine As DD_AR.Line
    Private WithEvents tbPageNumber As DD_AR.TextBox
    Private WithEvents tbTOCItemText As DD_AR.TextBox
    ''' <summary>
    ''' Hidden label bound to the DataRow field; ThisDetail_Format casts its Value to a TOCItemsRow,
    ''' so that field must hold the row object itself.
    ''' </summary>
    Private WithEvents ThisDetail_DataRow As DD_AR.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TOCReport))
        Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.ThisDetail = New DataDynamics.ActiveReports.Detail
        Me.tbPageNumber = New DataDynamics.ActiveReports.TextBox
        Me.ThisDetail_DataRow = New DataDynamics.ActiveReports.Label
        Me.tbTOCItemText = New DataDynamics.ActiveReports.TextBox
        Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.TOCFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.TOCHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.tbItemHeading = New DataDynamics.ActiveReports.TextBox
        Me.tbPageNoHeading = New DataDynamics.ActiveReports.TextBox
        Me.TOCHeaderLine = New DataDynamics.ActiveReports.Line
        Me.tbReportName = New DataDynamics.ActiveReports.TextBox
        Me.ReportTitle = New DataDynamics.ActiveReports.GroupHeader
        Me.ReportTitleFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.tbPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThisDetail_DataRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTOCItemText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbItemHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPageNoHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbReportName, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ThisPageHeader
        '
        Me.ThisPageHeader.Height = 0.25!
        Me.ThisPageHeader.Name = "ThisPageHeader"
        '
        'ThisDetail
        '
        Me.ThisDetail.CanShrink = True
        Me.ThisDetail.ColumnSpacing = 0.0!
        Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbPageNumber, Me.ThisDetail_DataRow, Me.tbTOCItemText})
        Me.ThisDetail.Height = 0.8125!
        Me.ThisDetail.Name = "ThisDetail"
        '
        'tbPageNumber
        '
        Me.tbPageNumber.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbPageNumber.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNumber.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNumber.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNumber.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNumber.DistinctField = Nothing
        Me.tbPageNumber.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.tbPageNumber.Location = CType(resources.GetObject("tbPageNumber.Location"), System.Drawing.PointF)
        Me.tbPageNumber.MultiLine = False
        Me.tbPageNumber.Name = "tbPageNumber"
        Me.tbPageNumber.OutputFormat = Nothing
        Me.tbPageNumber.Size = New System.Drawing.SizeF(1.25!, 0.1875!)
        Me.tbPageNumber.Text = "[tbPageNumber]"
        Me.tbPageNumber.WordWrap = False
        '
        'ThisDetail_DataRow
        '
        Me.ThisDetail_DataRow.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.ThisDetail_DataRow.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ThisDetail_DataRow.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ThisDetail_DataRow.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ThisDetail_DataRow.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ThisDetail_DataRow.DataField = "DataRow"
        Me.ThisDetail_DataRow.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ThisDetail_DataRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ThisDetail_DataRow.HyperLink = Nothing
        Me.ThisDetail_DataRow.Location = CType(resources.GetObject("ThisDetail_DataRow.Location"), System.Drawing.PointF)
        Me.ThisDetail_DataRow.Name = "ThisDetail_DataRow"
        Me.ThisDetail_DataRow.Size = New System.Drawing.SizeF(1.0!, 0.1875!)
        Me.ThisDetail_DataRow.Text = "[DataRow]"
        Me.ThisDetail_DataRow.Visible = False
        '
        'tbTOCItemText
        '
        Me.tbTOCItemText.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTOCItemText.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTOCItemText.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTOCItemText.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTOCItemText.DistinctField = Nothing
        Me.tbTOCItemText.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.tbTOCItemText.Location = CType(resources.GetObject("tbTOCItemText.Location"), System.Drawing.PointF)
        Me.tbTOCItemText.MultiLine = False
        Me.tbTOCItemText.Name = "tbTOCItemText"
        Me.tbTOCItemText.OutputFormat = Nothing
        Me.tbTOCItemText.Size = New System.Drawing.SizeF(1.875!, 0.1875!)
        Me.tbTOCItemText.Text = "[tbTOCItemText]"
        Me.tbTOCItemText.WordWrap = False
        '
        'ThisPageFooter
        '
        Me.ThisPageFooter.Height = 0.25!
        Me.ThisPageFooter.Name = "ThisPageFooter"
        '
        'TOCFooter
        '
        Me.TOCFooter.Height = 0.0!
        Me.TOCFooter.Name = "TOCFooter"
        Me.TOCFooter.Visible = False
        '
        'TOCHeader
        '
        Me.TOCHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbItemHeading, Me.tbPageNoHeading, Me.TOCHeaderLine})
        Me.TOCHeader.Height = 0.54!
        Me.TOCHeader.Name = "TOCHeader"
        Me.TOCHeader.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.OnPage
        '
        'tbItemHeading
        '
        Me.tbItemHeading.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbItemHeading.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbItemHeading.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbItemHeading.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbItemHeading.DistinctField = Nothing
        Me.tbItemHeading.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbItemHeading.Location = CType(resources.GetObject("tbItemHeading.Location"), System.Drawing.PointF)
        Me.tbItemHeading.Name = "tbItemHeading"
        Me.tbItemHeading.OutputFormat = Nothing
        Me.tbItemHeading.Size = New System.Drawing.SizeF(1.375!, 0.1875!)
        Me.tbItemHeading.Text = "Item"
        '
        'tbPageNoHeading
        '
        Me.tbPageNoHeading.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.tbPageNoHeading.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNoHeading.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNoHeading.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNoHeading.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbPageNoHeading.DistinctField = Nothing
        Me.tbPageNoHeading.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPageNoHeading.Location = CType(resources.GetObject("tbPageNoHeading.Location"), System.Drawing.PointF)
        Me.tbPageNoHeading.Name = "tbPageNoHeading"
        Me.tbPageNoHeading.OutputFormat = Nothing
        Me.tbPageNoHeading.Size = New System.Drawing.SizeF(1.3125!, 0.1875!)
        Me.tbPageNoHeading.Text = "Page"
        '
        'TOCHeaderLine
        '
        Me.TOCHeaderLine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TOCHeaderLine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TOCHeaderLine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TOCHeaderLine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TOCHeaderLine.LineWeight = 1.0!
        Me.TOCHeaderLine.Name = "TOCHeaderLine"
        Me.TOCHeaderLine.X1 = 0.02083333!
        Me.TOCHeaderLine.X2 = 1.1875!
        Me.TOCHeaderLine.Y1 = 0.3958334!
        Me.TOCHeaderLine.Y2 = 0.3958334!
        '
        'tbReportName
        '
        Me.tbReportName.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.tbReportName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbReportName.CanShrink = True
        Me.tbReportName.DistinctField = Nothing
        Me.tbReportName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.tbReportName.ForeColor = System.Drawing.Color.DarkBlue
        Me.tbReportName.Location = CType(resources.GetObject("tbReportName.Location"), System.Drawing.PointF)
        Me.tbReportName.Name = "tbReportName"
        Me.tbReportName.OutputFormat = Nothing
        Me.tbReportName.Size = New System.Drawing.SizeF(5.0625!, 0.375!)
        Me.tbReportName.Text = "[tbReportName]"
        '
        'ReportTitle
        '
        Me.ReportTitle.CanShrink = True
        Me.ReportTitle.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbReportName})
        Me.ReportTitle.Height = 0.8229167!
        Me.ReportTitle.Name = "ReportTitle"
        '
        'ReportTitleFooter
        '
        Me.ReportTitleFooter.Height = 0.0!
        Me.ReportTitleFooter.Name = "ReportTitleFooter"
        Me.ReportTitleFooter.Visible = False
        '
        'TOCReport
        '
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ThisPageHeader)
        Me.Sections.Add(Me.ReportTitle)
        Me.Sections.Add(Me.TOCHeader)
        Me.Sections.Add(Me.ThisDetail)
        Me.Sections.Add(Me.TOCFooter)
        Me.Sections.Add(Me.ReportTitleFooter)
        Me.Sections.Add(Me.ThisPageFooter)
        CType(Me.tbPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThisDetail_DataRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTOCItemText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbItemHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPageNoHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbReportName, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    '-------------------------------------------------------------------------------
    ' CONSTANTS
    '-------------------------------------------------------------------------------
    Private Const DefaultName As String = "Table of Contents"

    '-------------------------------------------------------------------------------
    ' MEMBER OBJECTS
    '-------------------------------------------------------------------------------
    Public ReadOnly TOCItems As New TOCItems

    '-------------------------------------------------------------------------------
    ' MEMBER VARIABLES
    '-------------------------------------------------------------------------------
    Private _PageNumberingOffset As Integer = 0
    Private _HyperlinkTOC As Boolean = False

    '-------------------------------------------------------------------------------
    ' CONSTRUCTIONS
    '-------------------------------------------------------------------------------

    Public Sub New()
        ' Every overload ends in the four-argument constructor: a missing name becomes DefaultName
        ' and missing overlays are passed as Nothing.
        Me.New(DefaultName)

    End Sub

    Public Sub New(ByVal Name As String)
        Me.New(Name, Nothing, Nothing)

    End Sub

    Public Sub New(ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport)
        Me.New(DefaultName, HeaderOverlay, FooterOverlay)

    End Sub

    Public Sub New(ByVal Name As String, ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport)
        MyBase.New(Name, HeaderOverlay, FooterOverlay)
        InitializeComponent()
        ' Binding to DefaultView makes detail rows arrive in the view's sort order (page number,
        ' then page offset, then indent level) rather than in insertion order.
        MyBase.DataSource = Me.TOCItems.DefaultView

    End Sub

    '-------------------------------------------------------------------------------
    ' ACCESSORS
    '-------------------------------------------------------------------------------

    Public Shadows ReadOnly Property DataSource() As DataView
        Get
            ' Returns what the constructor bound, TOCItems.DefaultView; having no setter keeps
            ' callers from rebinding the report.
            Return MyBase.DataSource
        End Get
    End Property

    <EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property PageNumberingOffset() As Integer
        Get
            Return _PageNumberingOffset
        End Get
        Set(ByVal Value As Integer)
            _PageNumberingOffset = Value
        End Set
    End Property

    Public Property HyperlinkTOC() As Boolean
        Get
            Return _HyperlinkTOC
        End Get
        Set(ByVal Value As Boolean)
            _HyperlinkTOC = Value
        End Set
    End Property

    '-------------------------------------------------------------------------------
    ' METHODS
    '-------------------------------------------------------------------------------

    '.......................................................................................
    ' REPORT AND SECTION EVENT HANDLERS
    '.......................................................................................

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)

        MyBase.OnReportStart(sender, e)

        ' Add a DataColumn to the TOC items DataTable to store a
        ' reference to the TOC items' corresponding detail section
        ' row
        BriroZo.Utils.Data.AppendSelfReferencingColumn(Me.TOCItems)

        ' Set the text of the tbReportName placeholder
        tbReportName.Text = Me.Name

        ' Span the tbReportName control across the total width of
        ' the document
        Me.SpanControls(tbReportName, TOCHeaderLine)

        ' Align the tbPageNoHeading control as far right as possible
        EnhancedReport.AlignControls(MyBase.PrintWidth, EnhancedReport.HorizontalAlignment.Right, tbPageNoHeading)

    End Sub

    Private Sub ThisDetail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ThisDetail.Format

        Dim TOCItemsRow As BriroZo.ActiveReports.DataSets.TOCItemsDataSet.TOCItemsRow
        Dim tb As DD_AR.TextBox
        Dim SizeF As SizeF

        ' Retrieve the TOCItemsRow that corresponds to this detail
        ' section
        TOCItemsRow = Me.ThisDetail_DataRow.Value

        ' Set the Text of the tbTOCItemText placeholder equal to the
        ' text of the TOCItemsRow
        tb = Me.tbTOCItemText
        tb.Text = TOCItemsRow.TOCItemText

        ' Indent tbTOCItemText by its level and size it to fit its text
        Me.CurrentPage.Font = tb.Font
        ' The page font is set to the text box's font first so MeasureText returns the width the
        ' text takes in that font.
        SizeF = Me.CurrentPage.MeasureText(tb.Text)

        ' Each level indents by 0.16: IndentLevel 2 gives Left = 0.32, and a level-0 entry starts
        ' at 0.
        tb.Left = TOCItemsRow.IndentLevel * 0.16
        ' Fitting the width to the text lets the page number start right where the text ends
        ' rather than after a fixed column.
        tb.Width = SizeF.Width

        ' Set the HyperLink property if required
        If Me.HyperlinkTOC Then
            tb.HyperLink = String.Concat("TOC://", TOCItemsRow.BookmarkLabel)
        End If

        ' Set the Text and Left properties of the tbPageNumber control
        tb = Me.tbPageNumber
        ' The page number is prefixed with the Dots string; a row on page 7 shows Dots followed by
        ' "7".
        tb.Text = String.Concat(Me.Dots, CType(TOCItemsRow.PageNumber, String))
        ' With Left 0.32 and a measured width of 1.5, the page number starts at 1.82;
        ' ExtendControls then widens it to the right edge, where its right alignment puts the
        ' number.
        tb.Left = Me.tbTOCItemText.Left + Me.tbTOCItemText.Width

        ' Extend the tbPageNumber control to the right-most edge
        Me.ExtendControls(tbPageNumber)

    End Sub

End Class
End Namespace
