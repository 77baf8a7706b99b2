' Builds a header overlay report that shows the inspection address and inspection date, and
' renders it from the constructor. The text is filled in from the inspection row of the given
' print options before the margins are set and Run is called. The start and end hooks follow the
' footer's pattern: the required height is zero while the report runs, then becomes the page
' header section's height once it is done.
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
Partial Public Class CommonHeader
    Inherits OverlayReport

    Private WithEvents tbAddressLabel As TextBox
    Private WithEvents tbDateTimeLabel As TextBox
    Private WithEvents tbAddress As TextBox
    Private WithEvents ThisPageHeaderSection As PageHeader
    Private WithEvents ThisDetailSection As Detail
    Private WithEvents ThisPageFooterSection As PageFooter
    Private WithEvents tbDateReported As TextBox
    Private WithEvents Divider As Line

    Private Const cstrNoDateText As String = "[Date Not Specified]"
    Public ReadOnly PrintOptions As PrintOptions

    Public Sub New(ByVal PrintOptions As PrintOptions)
        MyBase.New("Common Header")
        InitializeComponent()

        Me.PrintOptions = PrintOptions

        Dim linsp As InspectionAccess.InspectionsRow = PrintOptions.Inspection

        tbAddress.Text = linsp.InspectionAddress.ToString()
        ' Typed dataset rows throw when a null column is read, so this check must come before
        ' DateOfInspection is touched; a missing date shows the placeholder text instead.
        If linsp.IsDateOfInspectionNull Then
            tbDateReported.Text = cstrNoDateText
        Else
            ' The backslashes in the pattern escape the word "at", so it prints literally between
            ' the date and the time.
            tbDateReported.Text = _
                Common.Formatters.FormatShortDateTime(linsp.DateOfInspection, "MMM. d, yyyy \a\t h:mm tt")
        End If
        linsp = Nothing

        Me.PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins( _
                    0.75, _
                    0, _
                    0.75, _
                    0)

        Me.Run()
    End Sub

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportStart(sender, e)
        Me.ExtendControls(Me.tbAddress, Me.tbDateReported)
        Me.SpanControls(Me.Divider)

        'REQUIRED VALUE - DO NOT REMOVE (or modify, except the value)
        Me.prop_RequiredHeight = 0
    End Sub

    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportEnd(sender, e)

        'REQUIRED VALUE - DO NOT REMOVE (or modify, except the value)
        Me.prop_RequiredHeight = Me.ThisPageHeaderSection.Height
    End Sub
End Class
End Namespace
