' Builds a footer overlay report that renders itself as soon as it is constructed: the constructor
' stores the print options, sets page margins and calls Run. While the report runs, the start hook
' spans the divider, footer text and page number controls and reports a required height of zero.
' The end hook then reports the page footer section's height. The page number box doubles as the
' default stamp template.
Imports ActiveReports3
Imports DorraNex.Common
Imports DorraNex.Common.Printing
Imports DorraNex.Common.Printing.Formatting
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Residential.Printing.Options
Imports DorraNex.Residential.DAL

Imports DDCssLib
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace Overlays
Partial Public Class CommonFooter
    Inherits OverlayReport

    Public WithEvents tbFooterText As TextBox
    Public WithEvents tbPageNo As TextBox
    Private WithEvents Divider As Line
    Private WithEvents ThisDetailSection As Detail
    Private WithEvents ThisPageHeaderSection As PageHeader
    Private WithEvents ThisPageFooterSection As PageFooter

    Public ReadOnly InspectionPrintOptions As PrintOptions

    Public Sub New(ByVal PrintOptions As PrintOptions)
        MyBase.New("Common Footer")
        InitializeComponent()

        InspectionPrintOptions = PrintOptions

        Me.PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins( _
                    0.75, _
                    0, _
                    0.75, _
                    0)

        ' Run is the last constructor step, so everything it needs must already be set above it.
        Me.Run()
    End Sub

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportStart(sender, e)

        Me.SpanControls(Divider, tbFooterText, tbPageNo)

        'REQUIRED VALUE - DO NOT REMOVE (or modify, except the value)
        Me.prop_RequiredHeight = 0
    End Sub

    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportEnd(sender, e)

        'REQUIRED VALUE - DO NOT REMOVE (or modify, except the value)
        Me.prop_RequiredHeight = Me.ThisPageFooterSection.Height
    End Sub

    Public Overrides ReadOnly Property DefaultStampTemplate() As DataDynamics.ActiveReports.TextBox
        Get
            Return tbPageNo
        End Get
    End Property
End Class
End Namespace
