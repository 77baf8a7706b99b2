Imports System.IO
Imports DorraNex.Common
Imports DorraNex.Common.Options
Imports BriroZo
Imports BriroZo.Utils.Text

Namespace Overlays
Public Class CompanyInfoHeader
    Inherits BriroZo.ActiveReports.Reports.OverlayReport

#Region "Constructors"
    Public Sub New()
        MyBase.New("Company Info Header")

        ' This call is required by the ActiveReports Designer.
        InitializeComponent()

        'Can't initialize component in Base class (OverlayReport) because it's code gets wiped out when modified by the designer
        Me.PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(0.75F, 0.0F, 0.75F, 0.0F)

        ' Running the report here fires the Format handlers and OnReportEnd, so _RequiredHeight is
        ' already set when the constructor returns.
        Me.Run(True)
    End Sub

#End Region

#Region "Overriden Methods"
    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportStart(sender, e)

        'Let the sections to all the calculation
        Me.SpanControls(picCompanyLogo, tbCompanyName, tbTagLine, tbCompanyInfo)

        'Reset the (in-line) accumulator
        _RequiredHeight = 0

        'Based on the common options, set the max height to use for the logo
        Me.picCompanyLogo.Height = Options.CommonOptions.CompanyLogoPrintHeight
    End Sub

    Private Sub grpLogo_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpLogo.Format
        Dim logoFile As New FileInfo(Common.Globals.MainCompanyInfo().LogoFileName)

        ' A missing logo file hides the logo group rather than leaving its space blank.
        If logoFile.Exists Then
            Me.picCompanyLogo.Image = BriroZo.Utils.GDI.CacheImageFileInMemory(logoFile.FullName)
        Else
            'Remove the logo if we don't have one so it won't display
            Me.grpLogo.Visible = False
        End If
    End Sub

    Private Sub grpCompanyName_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpCompanyName.Format
        'Remove the Company name if we don't have a name so that line won't display
        Dim companyName As String = Common.Globals.MainCompanyInfo().CompanyName.Trim

        ' Length converts to True when nonzero, so a name that is empty or only whitespace hides
        ' the whole line.
        If companyName.Length Then
            Me.tbCompanyName.Text = companyName
        Else
            Me.grpCompanyName.Visible = False
        End If
    End Sub

    Private Sub grpTagline_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpTagline.Format
        'Remove the Company tagline if we don't have a tagline so that line won't display
        Dim TagLine As String = Common.Globals.MainCompanyInfo().TagLine.Trim

        ' Same rule as the company name: a blank or whitespace-only tagline hides the line.
        If TagLine.Length Then
            Me.tbTagLine.Text = TagLine
        Else
            Me.grpTagline.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Visibility follows the combined text, so with no address and no phone the line is hidden.
    ''' </summary>
    Private Sub grpCompanyInfo_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpCompanyInfo.Format
        'Combine the address and phone numbers into a single comma separated string
        Me.tbCompanyInfo.Text = StringStacker.Stack(Common.Globals.MainCompanyInfo.Address.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine, ", "), _
                                                    Common.Globals.MainCompanyInfo.PhoneNumbers.FormattedPhoneNumbers(BriroZo.Enums.LineFormatStyleEnum.MultiLine, ", "))

        'Remove the Company info if we don't have address/phone so that line won't display
        Me.grpCompanyInfo.Visible = (Me.tbCompanyInfo.Text.Length > 0)
    End Sub

    ''' <summary>
    ''' Only the sections listed here count toward the required height; a new section must be added
    ''' to this list or the layout will not reserve room for it.
    ''' </summary>
    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportEnd(sender, e)

        'Cause this overlay height to be the sum of the heights of it's sub-controls
        _RequiredHeight = Me.GetCombinedSectionHeights(Me.PageHeader, Me.grpLogo, _
                            Me.grpCompanyName, Me.grpTagline, Me.grpCompanyInfo, Me.Detail)
    End Sub

#End Region

End Class
End Namespace
