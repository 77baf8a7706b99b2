' Builds a centered company header overlay from CompanyInfo, with a logo, company name, tagline,
' contact details and two custom label/value lines, each in its own group header stacked above the
' detail section. The constructor stores the print options, sets margins and runs the report
' straight away. Each section's Format handler fills its control from CompanyInfo and hides the
' section when there is nothing to show. The company name appears only when the logo is hidden, so
' it depends on grpLogo being formatted first. When the run ends, the heights of the shown
' sections become RequiredHeight.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Windows.Forms
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Common.Globals
Imports DorraNex.Residential.Printing.Options
Namespace Overlays
Public Class CompanyInfoHeader
    Inherits OverlayReport

    'Required by the Designer
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
    Private WithEvents grpTagline As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbTagLine As DataDynamics.ActiveReports.TextBox
    Private WithEvents tbCompanyName As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpLogo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents grpCompanyName As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Private WithEvents grpCompanyInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbCompanyInfo As DataDynamics.ActiveReports.TextBox
    Private WithEvents grpTaglineFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpLogoFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpCompanyNameFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents grpCompanyInfoFooter As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents grpCustomInfo As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents tbCustomInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents grpCustomInfoFooter As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Assigned once, in the constructor, before the report runs.
    ''' </summary>
    Public ReadOnly PrintOptions As PrintOptions

    'NOTE: The following procedure is required by the ARDesigner
    'It can be modified using the ARDesigner.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Components Is Nothing) Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ARDesigner
    'It can be modified using the ARDesigner.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CompanyInfoHeader))
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        Me.tbCompanyName = New DataDynamics.ActiveReports.TextBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.grpTagline = New DataDynamics.ActiveReports.GroupHeader
        Me.tbTagLine = New DataDynamics.ActiveReports.TextBox
        Me.grpTaglineFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpLogo = New DataDynamics.ActiveReports.GroupHeader
        Me.grpLogoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpCompanyName = New DataDynamics.ActiveReports.GroupHeader
        Me.grpCompanyNameFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.grpCompanyInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.tbCompanyInfo = New DataDynamics.ActiveReports.TextBox
        Me.grpCompanyInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.grpCustomInfo = New DataDynamics.ActiveReports.GroupHeader
        Me.tbCustomInfo = New DataDynamics.ActiveReports.TextBox
        Me.grpCustomInfoFooter = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTagLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCompanyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCustomInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'picCompanyLogo
        '
        Me.picCompanyLogo.Border.BottomColor = System.Drawing.Color.Black
        Me.picCompanyLogo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Border.LeftColor = System.Drawing.Color.Black
        Me.picCompanyLogo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Border.RightColor = System.Drawing.Color.Black
        Me.picCompanyLogo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Border.TopColor = System.Drawing.Color.Black
        Me.picCompanyLogo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Height = 1.5!
        Me.picCompanyLogo.Image = Nothing
        Me.picCompanyLogo.ImageData = Nothing
        Me.picCompanyLogo.Left = 0!
        Me.picCompanyLogo.LineWeight = 0!
        Me.picCompanyLogo.Name = "picCompanyLogo"
        Me.picCompanyLogo.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.picCompanyLogo.Top = 0!
        Me.picCompanyLogo.Width = 4.0!
        '
        'tbCompanyName
        '
        Me.tbCompanyName.Border.BottomColor = System.Drawing.Color.Black
        Me.tbCompanyName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyName.Border.LeftColor = System.Drawing.Color.Black
        Me.tbCompanyName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyName.Border.RightColor = System.Drawing.Color.Black
        Me.tbCompanyName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyName.Border.TopColor = System.Drawing.Color.Black
        Me.tbCompanyName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyName.CanShrink = True
        Me.tbCompanyName.Height = 0.3152534!
        Me.tbCompanyName.Left = 0!
        Me.tbCompanyName.Name = "tbCompanyName"
        Me.tbCompanyName.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font" & _
            "-size: 15.75pt; "
        Me.tbCompanyName.Text = "[CompanyName]"
        Me.tbCompanyName.Top = 0!
        Me.tbCompanyName.Width = 4.0!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'grpTagline
        '
        Me.grpTagline.CanShrink = True
        Me.grpTagline.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTagLine})
        Me.grpTagline.Height = 0.2194282!
        Me.grpTagline.Name = "grpTagline"
        '
        'tbTagLine
        '
        Me.tbTagLine.Border.BottomColor = System.Drawing.Color.Black
        Me.tbTagLine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTagLine.Border.LeftColor = System.Drawing.Color.Black
        Me.tbTagLine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTagLine.Border.RightColor = System.Drawing.Color.Black
        Me.tbTagLine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTagLine.Border.TopColor = System.Drawing.Color.Black
        Me.tbTagLine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbTagLine.CanShrink = True
        Me.tbTagLine.Height = 0.2194282!
        Me.tbTagLine.Left = 0!
        Me.tbTagLine.Name = "tbTagLine"
        Me.tbTagLine.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; "
        Me.tbTagLine.Text = "[TagLine]"
        Me.tbTagLine.Top = 0!
        Me.tbTagLine.Width = 4.0!
        '
        'grpTaglineFooter
        '
        Me.grpTaglineFooter.Height = 0!
        Me.grpTaglineFooter.Name = "grpTaglineFooter"
        Me.grpTaglineFooter.Visible = False
        '
        'grpLogo
        '
        Me.grpLogo.CanShrink = True
        Me.grpLogo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picCompanyLogo})
        Me.grpLogo.Height = 1.5!
        Me.grpLogo.Name = "grpLogo"
        '
        'grpLogoFooter
        '
        Me.grpLogoFooter.Height = 0!
        Me.grpLogoFooter.Name = "grpLogoFooter"
        Me.grpLogoFooter.PrintAtBottom = True
        Me.grpLogoFooter.Visible = False
        '
        'grpCompanyName
        '
        Me.grpCompanyName.CanShrink = True
        Me.grpCompanyName.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbCompanyName})
        Me.grpCompanyName.Height = 0.3152534!
        Me.grpCompanyName.Name = "grpCompanyName"
        '
        'grpCompanyNameFooter
        '
        Me.grpCompanyNameFooter.Height = 0!
        Me.grpCompanyNameFooter.Name = "grpCompanyNameFooter"
        Me.grpCompanyNameFooter.Visible = False
        '
        'grpCompanyInfo
        '
        Me.grpCompanyInfo.CanShrink = True
        Me.grpCompanyInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbCompanyInfo})
        Me.grpCompanyInfo.Height = 0.1874864!
        Me.grpCompanyInfo.Name = "grpCompanyInfo"
        '
        'tbCompanyInfo
        '
        Me.tbCompanyInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.tbCompanyInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.tbCompanyInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyInfo.Border.RightColor = System.Drawing.Color.Black
        Me.tbCompanyInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyInfo.Border.TopColor = System.Drawing.Color.Black
        Me.tbCompanyInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCompanyInfo.CanShrink = True
        Me.tbCompanyInfo.Height = 0.1874864!
        Me.tbCompanyInfo.Left = 0!
        Me.tbCompanyInfo.Name = "tbCompanyInfo"
        Me.tbCompanyInfo.Style = "text-align: center; "
        Me.tbCompanyInfo.Text = "[CompanyInfo]"
        Me.tbCompanyInfo.Top = 0!
        Me.tbCompanyInfo.Width = 4.0!
        '
        'grpCompanyInfoFooter
        '
        Me.grpCompanyInfoFooter.Height = 0!
        Me.grpCompanyInfoFooter.Name = "grpCompanyInfoFooter"
        Me.grpCompanyInfoFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'grpCustomInfo
        '
        Me.grpCustomInfo.CanShrink = True
        Me.grpCustomInfo.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbCustomInfo})
        Me.grpCustomInfo.Height = 0.2374864!
        Me.grpCustomInfo.Name = "grpCustomInfo"
        Me.grpCustomInfo.Visible = False
        '
        'tbCustomInfo
        '
        Me.tbCustomInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.tbCustomInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCustomInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.tbCustomInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCustomInfo.Border.RightColor = System.Drawing.Color.Black
        Me.tbCustomInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCustomInfo.Border.TopColor = System.Drawing.Color.Black
        Me.tbCustomInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.tbCustomInfo.CanShrink = True
        Me.tbCustomInfo.Height = 0.1874864!
        Me.tbCustomInfo.Left = 0!
        Me.tbCustomInfo.Name = "tbCustomInfo"
        Me.tbCustomInfo.Style = "text-align: center; "
        Me.tbCustomInfo.Text = "[CustomInfo]"
        Me.tbCustomInfo.Top = 0.05!
        Me.tbCustomInfo.Width = 4.0!
        '
        'grpCustomInfoFooter
        '
        Me.grpCustomInfoFooter.Height = 0!
        Me.grpCustomInfoFooter.Name = "grpCustomInfoFooter"
        Me.grpCustomInfoFooter.Visible = False
        '
        'CompanyInfoHeader
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0!
        Me.PageSettings.Margins.Top = 0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.grpLogo)
        Me.Sections.Add(Me.grpCompanyName)
        Me.Sections.Add(Me.grpTagline)
        Me.Sections.Add(Me.grpCompanyInfo)
        Me.Sections.Add(Me.grpCustomInfo)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.grpCustomInfoFooter)
        Me.Sections.Add(Me.grpCompanyInfoFooter)
        Me.Sections.Add(Me.grpTaglineFooter)
        Me.Sections.Add(Me.grpCompanyNameFooter)
        Me.Sections.Add(Me.grpLogoFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-we" & _
                    "ight: normal; font-size: 10pt; color: Black; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-" & _
                    "style: italic; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTagLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCompanyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCustomInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region " Public Interface "
    Public Sub New(ByVal PrintOptions As PrintOptions)
        MyBase.New("Company Info Header")
        'This call is required by the ARDesigner.
        InitializeComponent()

        Me.PrintOptions = PrintOptions

        ' Set after InitializeComponent so it replaces the zero margins the designer code assigns.
        PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(0.75, 0, 0.75, 0)

        ' The report renders inside the constructor, so every Format handler and OnReportEnd have
        ' run and RequiredHeight is final by the time New returns; anything the handlers read must
        ' already be assigned above this line.
        Me.Run(True)
    End Sub
#End Region

#Region " Event Handling "
    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportStart(sender, e)

        Me.SpanControls(Me.picCompanyLogo, _
            tbCompanyName, tbTagLine, tbCompanyInfo, tbCustomInfo)
        ' Cleared at start so the value stays zero until OnReportEnd computes it for this run.
        Me.RequiredHeight = 0
        ' Halves the designer's 1.5 inch logo height; grpLogo can shrink, so the section follows
        ' the picture.
        picCompanyLogo.Height = 0.75

    End Sub

#Region " Logo Section "
    Private Sub grpLogo_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpLogo.Format
        ' With no logo the whole section is hidden, and that in turn lets the company name section
        ' show.
        If CompanyInfo.Logo Is Nothing Then
            Me.grpLogo.Visible = False
        Else
            Me.grpLogo.Visible = True
            Me.picCompanyLogo.Image = CompanyInfo.Logo
        End If
    End Sub
#End Region


#Region " Company Name Section "
    Private Sub grpCompanyName_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpCompanyName.Format
        tbCompanyName.Text = CompanyInfo.CompanyName
        ' The logo replaces the name: with a logo the name is hidden even if set, and with
        ' neither, an empty name also hides the section.
        grpCompanyName.Visible = ((tbCompanyName.Text.Length > 0) AndAlso Not grpLogo.Visible)
    End Sub
#End Region

#Region " Tag Line Section "
    Private Sub grpTagline_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpTagline.Format
        tbTagLine.Text = CompanyInfo.Tagline
        Me.grpTagline.Visible = (tbTagLine.Text.Length > 0)
    End Sub

#End Region

#Region " CompanyInfo Section "
    Private Sub grpCompanyInfo_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpCompanyInfo.Format
        Dim phone As String
        Dim addresses As StringBuilder = New StringBuilder
        With CompanyInfo
            phone = .FormattedPhone(BriroZo.Enums.LineFormatStyle.SingleLine)
            ' Get company address
            addresses.Append(.CompanyAddress.ToString())
            ' The phone, e-mail and website follow whatever precedes them on a new line. With
            ' none of address, phone, e-mail or website, the text stays empty and the section hides.
            If phone.Length > 0 Then
                ' Adds a separator only when text precedes, so an empty address does not leave a
                ' blank first line.
                If addresses.Length > 0 Then addresses.Append(vbCrLf)
                addresses.Append(phone)
            End If
            ' E-mail and website share one line, for example e-mail "x" and website "y" give "x  |
            ' y"; with only one of them set, it appears alone with no separator.
            If .Website.Length > 0 OrElse .Email.Length > 0 Then
                If addresses.Length > 0 Then addresses.Append(vbCrLf)
                If .Email.Length > 0 Then addresses.Append(.Email)
                If .Email.Length > 0 AndAlso .Website.Length > 0 Then
                    addresses.Append("  |  ")
                End If
                If .Website.Length > 0 Then addresses.Append(.Website)
            End If
        End With
        tbCompanyInfo.Text = addresses.ToString()
        ' Hidden when address, phone, e-mail and website are all empty.
        grpCompanyInfo.Visible = (tbCompanyInfo.Text.Length > 0)
    End Sub
#End Region

#Region " Custom Info Section "
    Private Sub grpCustomInfo_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpCustomInfo.Format
        Dim custom As StringBuilder = New StringBuilder
        With CompanyInfo
            ' A value with an empty label prints bare, with no colon; an empty value drops its
            ' label entirely. For example, Custom1 "A"/"1" and Custom2 ""/"2" give "A: 1" and "2"
            ' on two lines.
            If .Custom1Value.Length > 0 Then
                If .Custom1Label.Length > 0 Then
                    custom.Append(.Custom1Label & ": ")
                End If
                custom.Append(.Custom1Value)
            End If
            If .Custom2Value.Length > 0 Then
                If custom.Length > 0 Then
                    custom.Append(vbCrLf)
                End If
                If .Custom2Label.Length > 0 Then
                    custom.Append(.Custom2Label & ": ")
                End If
                custom.Append(.Custom2Value)
            End If
        End With
        tbCustomInfo.Text = custom.ToString()
        ' Designer starts this section hidden; only non-empty custom text turns it on.
        grpCustomInfo.Visible = (tbCustomInfo.Text.Length > 0)
    End Sub
#End Region


    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportEnd(sender, e)

        ' We need to calculate the size that this overlay uses, so that the main report 
        ' will be shifted accodingly.
        Me.RequiredHeight = Me.GetCombinedSectionHeights(PageHeader, grpLogo, grpCompanyName, _
            grpTagline, grpCompanyInfo, grpCustomInfo, Detail)


    End Sub
#End Region


End Class
End Namespace
