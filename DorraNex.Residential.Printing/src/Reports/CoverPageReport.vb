' Builds and immediately runs a cover page for an inspection as either a binder cover or a report
' cover, chosen by the variation passed to the constructor. The constructor stores the options,
' attaches header and footer overlays, sets the title and the variation's layout, then runs the
' report. On report start the text controls are spanned, styled and stacked from the "Cover"
' format rows, and the picture and divider are centred. Each group's Format handler then fills its
' text from the inspection row and hides itself when there is nothing to print.
Option Strict On
Imports System.ComponentModel
Imports BriroZo.DBC
Imports System
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.Section
Imports DataDynamics.ActiveReports.ARControl
Imports DorraNex.Residential.Printing.Options
Imports DorraNex.Common.Printing
Imports DorraNex.Common.Printing.Formatting
Imports DorraNex.Common
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess
Imports DorraNex.Residential.DAL
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.Enums

Namespace Reports
Public Class CoverPageReport
    Inherits EnhancedReport

#Region "Member Variables"
    ''' <summary>
    ''' Every format lookup in ApplyPrintFormattingOptions pairs a control key with this group, so
    ''' the rows for this page are found by name within "Cover".
    ''' </summary>
    Private Const c_PrintFormatGroupName As String = "Cover"
#End Region

#Region "Properties"
    Public ReadOnly PrintOptions As PrintOptions
    Public ReadOnly Variation As ReportVariation
    ''' <summary>
    ''' Reads through PrintOptions, so it only works once the constructor has assigned that field;
    ''' every Format handler relies on it.
    ''' </summary>
    Public ReadOnly Property Inspection() As InspectionAccess.InspectionsRow
        Get
            Return PrintOptions.Inspection
        End Get
    End Property
#End Region

#Region "Enumerations"
    Public Enum ReportVariation
        BinderCover
        ReportCover
    End Enum

#End Region

#Region "Constructor"
    Public Sub New(ByVal PrintOptions As PrintOptions, _
                    ByVal CompanyInfoHeader As OverlayReport, _
                    ByVal CommonFooter As OverlayReport, _
                    ByVal Variation As ReportVariation)

        MyBase.new()

        InitializeComponent()
        ' Both fields must be set before Run below, because the report events read PrintOptions
        ' through Inspection while the report runs.
        Me.Variation = Variation
        Me.PrintOptions = PrintOptions

        Me.PageSettings.Margins = New Margins(0.75F, 0.0F, 0.75F, 0.0F)

        'Setup header and footer
        Me.FirstPageHeaderOverlay = CompanyInfoHeader
        Me.tbReportTitle.Text = PrintOptions.FullReportOptions.Title

        ' The binder cover drops the ownership rights block and the footer overlay and keeps a
        ' fixed half-unit footer; the report cover keeps both.
        If (Variation = ReportVariation.BinderCover) Then
            Me.Name = "Binder Cover Page"
            Me.PageFooter.Height = 0.5F
            Me.grpOwnershipRights.Visible = False
            Me.FooterOverlay = Nothing
        Else
            Me.Name = "Report Cover Page"
            Me.FooterOverlay = CommonFooter
            ' The ownership text is first tried as RTF; if the setter throws for any reason, the
            ' same string is shown as plain text instead.
            Try
                Me.rtbOwnershipRights.RTF = PrintOptions.OwnershipRights
            Catch
                Me.rtbOwnershipRights.Text = PrintOptions.OwnershipRights
            End Try
        End If

        ' The report runs from inside the constructor, so every field and overlay the events use
        ' has to be set above this line.
        Me.Run(True)

    End Sub
#End Region

#Region "OnReportStart"
    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportStart(sender, e)

        ' The ownership rights box is passed here in both variations, even though the binder cover
        ' has already hidden its group.
        SpanControls(Me.tbReportTitle, Me.tbPreparedForLabel, Me.tbPreparedFor, _
                    Me.tbInspectionAddressLabel, Me.tbInspectionAddress, Me.tbInspectionDateLabel, _
                    Me.tbInspectionDate, Me.tbRepresentedByLabel, Me.tbRepresentedByName, _
                    Me.tbRepresentedByCompany, Me.rtbOwnershipRights)

        ' Formatting runs before the picture is placed, and may hide text boxes or set title
        ' padding through the format rows.
        ApplyPrintFormattingOptions()

        'Position the cover page picture and divider
        With Me.picCoverPicture
            .Width = 4.5F
            ' The picture is centred on the designer width; for example a width of 7.0 gives Left
            ' = (7.0 - 4.5) / 2 = 1.25, and the divider then runs from 1.25 to 5.75.
            .Left = (Me.DesignerWidth - .Width) / 2.0F
            Me.DividerA.X1 = .Left
            Me.DividerA.X2 = .Left + .Width
        End With
    End Sub
#End Region

#Region "Event Handlers"
    Private Sub grpClientInfo_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpClientInfo.Format
        With tbPreparedFor
            ' The whole group is hidden when there is no client or the name is empty; the name is
            ' not trimmed, so a name of spaces still prints.
            If Inspection.Client Is Nothing OrElse Inspection.Client.Name.Length = 0 Then
                grpClientInfo.Visible = False
            Else
                .Text = Inspection.Client.Name.ToUpper
            End If
        End With
    End Sub

    Private Sub grpInspectionAddress_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpInspectionAddress.Format
        Me.tbInspectionAddress.Text = Inspection.InspectionAddress.Format(LineFormatStyle.Singleline)
        ' The group stays visible only when the single-line address format yields some text.
        Me.grpInspectionAddress.Visible = (Me.tbInspectionAddress.Text.Length > 0)
    End Sub

    Private Sub grpInspectionDate_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpInspectionDate.Format
        Me.tbInspectionDate.Text = Inspection.FormattedDateOfInspection
        ' An empty formatted date hides the date group the same way.
        Me.grpInspectionDate.Visible = Me.tbInspectionDate.Text.Length > 0
    End Sub

    Private Sub grpRepresentedBy_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpRepresentedBy.Format
        Dim Visible As Boolean = True
        ' The group is hidden when there is no representative or when both the trimmed name and
        ' company are empty; if only one is empty, the other still prints beside a blank box.
        If Inspection.ClientRepresentative Is Nothing Then
            Visible = False
        Else
            Dim ClientRepresentativeName As String = Inspection.ClientRepresentative.Name.Trim
            Dim ClientRepresentativeCompany As String = Inspection.ClientRepresentative.Company.Trim
            If ClientRepresentativeName.Length = 0 AndAlso ClientRepresentativeCompany.Length = 0 Then
                Visible = False
            Else
                tbRepresentedByName.Text = ClientRepresentativeName
                tbRepresentedByCompany.Text = ClientRepresentativeCompany
            End If
        End If
        ' Visibility is decided once, after both checks, so every path leaves the group in a known
        ' state.
        Me.grpRepresentedBy.Visible = Visible
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' With no cover image the whole detail section, picture included, is left out.
        If (Inspection.CoverImage Is Nothing) Then
            Me.Detail.Visible = False
        Else
            With picCoverPicture
                .Image = Inspection.CoverImage
                ' The height keeps the image's aspect ratio at the fixed width; an 800 by 600
                ' image at width 4.5 gets height 4.5 * 0.75 = 3.375.
                .Height = CSng(.Width * (Inspection.CoverImage.Height / Inspection.CoverImage.Width))
            End With
        End If
    End Sub

#End Region

#Region "Private Methods"
    Private Sub ApplyPrintFormattingOptions()

        Dim fmtTitle As PrintFormatObjectsRow = Nothing
        Dim fmtPreparedFor As PrintFormatObjectsRow = Nothing
        Dim fmtPreparedForLabel As PrintFormatObjectsRow = Nothing
        Dim fmtInspectionAddress As PrintFormatObjectsRow = Nothing
        Dim fmtInspectionAddressLabel As PrintFormatObjectsRow = Nothing
        Dim fmtInspectionDate As PrintFormatObjectsRow = Nothing
        Dim fmtInspectionDateLabel As PrintFormatObjectsRow = Nothing
        Dim fmtRepresentedByName As PrintFormatObjectsRow = Nothing
        Dim fmtRepresentedByCompany As PrintFormatObjectsRow = Nothing
        Dim fmtRepresentedByLabel As PrintFormatObjectsRow = Nothing

        ' Any lookup may return Nothing; ApplyTextboxFormatting then leaves that control with its
        ' designer settings.
        With PrintOptions.FormatOptions
            'grab the controls settings if they exist
            fmtTitle = .FindByNameGroupName("Title", c_PrintFormatGroupName)
            fmtPreparedFor = .FindByNameGroupName("PreparedFor", c_PrintFormatGroupName)
            fmtPreparedForLabel = .FindByNameGroupName("PreparedForLabel", c_PrintFormatGroupName)
            fmtInspectionAddress = .FindByNameGroupName("Address", c_PrintFormatGroupName)
            fmtInspectionAddressLabel = .FindByNameGroupName("AddressLabel", c_PrintFormatGroupName)
            fmtInspectionDate = .FindByNameGroupName("InspectionDate", c_PrintFormatGroupName)
            fmtInspectionDateLabel = .FindByNameGroupName("InspectionDateLabel", c_PrintFormatGroupName)
            fmtRepresentedByName = .FindByNameGroupName("RepresentedByName", c_PrintFormatGroupName)
            fmtRepresentedByCompany = .FindByNameGroupName("RepresentedByCompany", c_PrintFormatGroupName)
            fmtRepresentedByLabel = .FindByNameGroupName("RepresentedByLabel", c_PrintFormatGroupName)
        End With


        'Report Title

        ApplyTextboxFormatting(Me.tbReportTitle, fmtTitle)
        Dim TitlePadBefore As Double = 0.0
        Dim TitlePadAfter As Double = 0.0
        ' Title padding defaults to zero when no format row exists for it.
        If fmtTitle IsNot Nothing Then
            TitlePadBefore = fmtTitle.PaddingBefore
            TitlePadAfter = fmtTitle.PaddingAfter
        End If
        ' Only the title is stacked with padding from its format row; the other groups below are
        ' stacked without padding values.
        StackControls(New BriroZo.ActiveReports.StackInfo(Me.tbReportTitle, CSng(TitlePadBefore), CSng(TitlePadAfter)))

        'Prepared For
        ApplyTextboxFormatting(Me.tbPreparedFor, fmtPreparedFor)
        ApplyTextboxFormatting(Me.tbPreparedForLabel, fmtPreparedForLabel)
        StackControls(Me.tbPreparedForLabel, Me.tbPreparedFor)

        'Inspection Address
        ApplyTextboxFormatting(Me.tbInspectionAddress, fmtInspectionAddress)
        ApplyTextboxFormatting(Me.tbInspectionAddressLabel, fmtInspectionAddressLabel)
        StackControls(Me.tbInspectionAddressLabel, Me.tbInspectionAddress)

        'Inspection Date
        ApplyTextboxFormatting(Me.tbInspectionDate, fmtInspectionDate)
        ApplyTextboxFormatting(Me.tbInspectionDateLabel, fmtInspectionDateLabel)
        StackControls(Me.tbInspectionDateLabel, Me.tbInspectionDate)

        'Represented By
        ApplyTextboxFormatting(Me.tbRepresentedByName, fmtRepresentedByName)
        ApplyTextboxFormatting(Me.tbRepresentedByCompany, fmtRepresentedByCompany)
        ApplyTextboxFormatting(Me.tbRepresentedByLabel, fmtRepresentedByLabel)
        StackControls(Me.tbRepresentedByLabel, Me.tbRepresentedByName, Me.tbRepresentedByCompany)

    End Sub

    Private Sub ApplyTextboxFormatting(ByVal TB As TextBox, ByVal Format As PrintFormatObjectsRow)
        ' With no format row the text box is left exactly as designed.
        If Format Is Nothing Then Exit Sub

        With Format
            TB.Visible = .Visible
            ' Styling is skipped for a hidden box, since it will not print.
            If TB.Visible Then
                ' The stored alignment is cast straight to the ActiveReports text alignment
                ' enumeration, so it must hold one of that enum's values.
                TB.Alignment = CType(.Alignment, DataDynamics.ActiveReports.TextAlignment)
                TB.Font = .Font
                TB.ForeColor = .ForeColor
                ' The text is replaced only when the row's mask has the Text bit set; otherwise
                ' the designer text or the text filled in by a Format handler is kept.
                If (.FormatMask And FormatMask.Text) <> 0 Then TB.Text = .Text
            End If
        End With
    End Sub
#End Region

End Class
End Namespace
