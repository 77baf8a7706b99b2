' Builds the summary page of a report around a narratives subreport. The public constructors
' differ only in the variation they record and whether a first-page header is passed; both feed
' the private constructor, which stores the options and data and builds a NarrativesReport from
' them. When the report starts, it sets and styles the title, stretches the controls to the paper
' width, and loads the disclaimer and ownership text. It then sizes the narratives subreport to
' its host control and attaches it.
Imports DorraNex.Common.Printing.Formatting.DAL
Imports BriroZo.RTF
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Residential.Printing.DAL
Imports DorraNex.Residential.Printing.Options
Imports System.Xml.Serialization
Imports System.Xml
Imports DataDynamics.ActiveReports

Namespace Reports

Partial Public Class SummaryReport
    Inherits EnhancedReport

#Region "Constants"

    ''' <summary>
    ''' Combined with the name "Title" to look up the title's formatting row in FormatOptions.
    ''' </summary>
    Private Const c_PrintFormatGroupName As String = "Summary"

#End Region

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

#Region "Member Variables"

    ''' <summary>
    ''' Records which public constructor built the report; only StandAlone receives a first-page
    ''' header.
    ''' </summary>
    Public Enum ReportVariation
        StandAlone
        PartOfFullReport
    End Enum

    Public ReadOnly PrintOptions As PrintOptions
    Public ReadOnly ReportData As NarrativesDataSet
    Public ReadOnly Variation As ReportVariation
    ''' <summary>
    ''' Created once in the constructor and attached to srvNarratives on every report start.
    ''' </summary>
    Public ReadOnly srNarrativesReport As NarrativesReport

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Constructs a new instance of SummaryReport when the report is run stand alone.
    ''' </summary>
    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal FirstPageHeader As OverlayReport, _
        ByVal CommonHeader As OverlayReport, ByVal CommonFooter As OverlayReport, _
        ByVal ReportData As NarrativesDataSet)

        Me.New(PrintOptions, FirstPageHeader, CommonHeader, CommonFooter, ReportVariation.StandAlone, ReportData)

    End Sub

    ''' <summary>
    ''' Constructs a new instance of SummaryReport when the report is run as part of a FullReport.
    ''' </summary>
    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal CommonHeader As OverlayReport, _
        ByVal CommonFooter As OverlayReport, ByVal ReportData As NarrativesDataSet)

        ' The part-of-full-report variation always passes Nothing as the first-page header.
        Me.New(PrintOptions, Nothing, CommonHeader, CommonFooter, ReportVariation.PartOfFullReport, ReportData)

    End Sub

    ''' <summary>
    ''' Constructs a new instance of SummaryReport.
    ''' </summary>
    Private Sub New(ByVal PrintOptions As PrintOptions, ByVal FirstPageHeader As OverlayReport, _
        ByVal CommonHeader As OverlayReport, ByVal CommonFooter As OverlayReport, _
        ByVal Variation As ReportVariation, ByVal ReportData As NarrativesDataSet)

        ' The base title comes from SummaryOptions.Title, so PrintOptions and its SummaryOptions
        ' must be non-null before any field is set.
        MyBase.New(PrintOptions.SummaryOptions.Title, CommonHeader, CommonFooter, FirstPageHeader, Nothing)

        Me.InitializeComponent()

        'Set the member fields.
        Me.PrintOptions = PrintOptions
        Me.Variation = Variation

        Me.ReportData = ReportData
        ' The subreport shares this report's PrintOptions and ReportData.
        Me.srNarrativesReport = New NarrativesReport(PrintOptions, ReportData)

    End Sub

#End Region

#Region "Overrides"

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportStart(sender, e)

        'Set the various summary labels.
        Me.tbTitle.Text = Me.Name

        'Apply user selected formatting options to the title text box.
        Me.ApplyTextboxFormatting(Me.tbTitle, _
            Me.PrintOptions.FormatOptions.FindByNameGroupName("Title", SummaryReport.c_PrintFormatGroupName))

        'Span the report so that Summary fills entire paper width.
        Me.SpanControls(Me.tbTitle, Me.rtbDisclaimer, Me.rtbOwnershipRights, Me.srvNarratives)

        ' The disclaimer may hold RTF or plain text; if the RTF assignment throws, the same string
        ' is set as plain text.
        Try
            Me.rtbDisclaimer.RTF = Me.PrintOptions.SummaryOptions.Disclaimer
        Catch ex As Exception
            Me.rtbDisclaimer.Text = Me.PrintOptions.SummaryOptions.Disclaimer
        End Try
        ' Alignment is applied after the text is set, whichever branch set it.
        Me.AlignText(Me.rtbDisclaimer, TextAlignment.Justify)

        ' Ownership rights use the same RTF-then-plain-text fallback, but are centered.
        Try
            Me.rtbOwnershipRights.RTF = Me.PrintOptions.OwnershipRights
        Catch
            Me.rtbOwnershipRights.Text = Me.PrintOptions.OwnershipRights
        End Try
        Me.AlignText(Me.rtbOwnershipRights, TextAlignment.Center)

        With Me.srNarrativesReport
            .AutoSizeDesignerWidth = False

            ' SpanControls has already widened srvNarratives, so turning off auto sizing lets the
            ' subreport take that spanned width.
            .DesignerWidth = Me.srvNarratives.Width

            .Restart()

        End With

        Me.srvNarratives.Report = Me.srNarrativesReport

    End Sub

    ''' <summary>
    ''' A missing format row leaves the textbox unchanged, and a hidden textbox gets no styling.
    ''' Text is replaced only when FormatMask has the Text bit, so with that bit set the title set
    ''' from Name is overwritten.
    ''' </summary>
    Private Sub ApplyTextboxFormatting(ByVal TB As TextBox, ByVal Format As PrintFormattingAccess.PrintFormatObjectsRow)
        If Format Is Nothing Then Exit Sub

        With Format
            TB.Visible = .Visible
            If TB.Visible Then
                TB.Alignment = .Alignment
                TB.Font = .Font
                TB.ForeColor = .ForeColor
                If (.FormatMask And PrintFormattingAccess.FormatMask.Text) <> 0 Then TB.Text = .Text
            End If
        End With
    End Sub


#End Region

End Class

End Namespace
