' Builds the inspection's general information page. The constructor picks default header and
' footer overlays when none are given and keeps the inspection for later use. OnReportStart fills
' the title, cover picture, address, dates, attendees, client and representative from that
' inspection, and hides each group whose text comes out empty. OnReportEnd then bookmarks the
' first page, which is why the constructor turns the default bookmark off.
Imports System.IO, System.Text, BriroZo.Text
Imports BriroZo.Utils.GDI
Imports BriroZo.Text.Extensions.SystemDotString
Imports BriroZo.ActiveReports.Utilities
Imports BriroZo.Utils.Text

Namespace Reports
Partial Public Class GeneralInformationPage
  Inherits BriroZo.ActiveReports.Reports.EnhancedReport

  ' An exposed member that allows child forms to build forms
  ' ancillary to this one.
  Public ReadOnly Inspection As Commercial.Objects.Inspection

  '-----
  Public Sub New(ByVal Inspection As Commercial.Objects.Inspection)
    ' Passing Nothing for both overlays makes the full constructor supply the common header and
    ' footer.
    Me.New(Nothing, Nothing, Inspection)
  End Sub

  '-----
  Public Sub New(ByVal HeaderOverlay As BriroZo.ActiveReports.Reports.OverlayReport, _
                 ByVal FooterOverlay As BriroZo.ActiveReports.Reports.OverlayReport, _
                 ByVal Inspection As Commercial.Objects.Inspection)
    MyBase.New("General Information")

    ' This call is required by the ActiveReports Designer.
    InitializeComponent()

    ' The default header is built from the same inspection, while the default footer needs no
    ' data.
    If HeaderOverlay Is Nothing Then HeaderOverlay = New DorraNex.Commercial.Printing.Overlays.CommonHeader(Inspection)
    Me.HeaderOverlay = HeaderOverlay
    If FooterOverlay Is Nothing Then FooterOverlay = New DorraNex.Commercial.Printing.Overlays.CommonFooter
    Me.FooterOverlay = FooterOverlay

    ' This member is available to child forms through
    ' this public reference.
    Me.Inspection = Inspection

    ' Turned off because OnReportEnd adds its own bookmark.
    Me.AddDefaultBookmark = False

  End Sub '-----

  '-----
  Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The base start logic runs before any field is filled here.
    MyBase.OnReportStart(sender, e)

    Dim i As Commercial.Objects.Inspection = Me.Inspection

    ' Set up the title.
    Me.SpanControls(Me.tbReportTitle)
    Me.ExtendControls(Me.tbInspectionAddress, Me.tbInspectionDate, Me.tbPresentAtInspection, Me.tbClient, Me.tbRepresentedBy)

    ' Set the title.
    Me.tbReportTitle.Text = Me.Name

    '-----
    ' Set up the cover picture
    Dim fi As New FileInfo(i.CoverPictureFileName)

    ' When the cover file does not exist, the whole picture header is hidden.
    If fi.Exists Then
      Dim img As Image = CacheImageFileInMemory(fi.FullName)

      With Me.picCoverPicture

        ' The height follows the image's aspect ratio, and VB's "/" divides as floating point. For
        ' example, a width of 6 with an 800x600 image gives 6*(600/800)=4.5.
        .Image = img

        ' Set the height to avoid page-breaks.
        .Height = .Width * (img.Height / img.Width)

      End With

      Me.PictureHeader.Visible = True

    Else

      Me.PictureHeader.Visible = False

    End If

    '-----
    ' Set up the address
    Me.tbInspectionAddress.Text = i.SiteAddress.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine)
    ' This rule repeats for each block below: a group stays visible only if its text is not empty.
    Me.grpInspectionAddress.Visible = (Me.tbInspectionAddress.Text.Length > 0)

    '-----
    ' Set up the date range.
    Me.tbInspectionDate.Text = i.DateRange.FormattedString(BriroZo.Enums.LineFormatStyleEnum.MultiLine)
    Me.grpInspectionDate.Visible = (Me.tbInspectionDate.Text.Length > 0)

    '-----
    ' Present at inspection
    Me.tbPresentAtInspection.Text = i.PresentAtInspection.Trim()
    ' Because the value is trimmed first, whitespace alone also hides the group.
    Me.grpPresentAtInspection.Visible = (Me.tbPresentAtInspection.Text.Length > 0)

    '-----
    ' Client Info
    If i.Client Is Nothing Then

      ' With no client, the group is hidden and tbClient keeps its designer text.
      Me.grpClientInformation.Visible = False

    Else

      Dim _line As New StringStacker

      With i.Client

        _line.AddString(.Name)
        _line.AddString(.Address.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine))
        _line.AddString(.PhoneNumbers.FormattedPhoneNumbers(BriroZo.Enums.LineFormatStyleEnum.MultiLine))

        Me.tbClient.Text = _line.ToString()

        Me.grpClientInformation.Visible = (Me.tbClient.Text.Length > 0)

      End With

    End If

    '-----
    ' Represented By
    If i.RepresentedBy Is Nothing Then

      ' Unlike the client block, this hides the whole detail section rather than a group.
      Me.detRepresentedBy.Visible = False

    Else

      Dim _line As New StringStacker

      With i.RepresentedBy

        _line.AddString(.Name)
        _line.AddString(.Company)
        _line.AddString(.Address.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine))
        _line.AddString(.PhoneNumbers.FormattedPhoneNumbers(BriroZo.Enums.LineFormatStyleEnum.MultiLine))

        Me.tbRepresentedBy.Text = _line.ToString

        Me.detRepresentedBy.Visible = (Me.tbRepresentedBy.Text.Length > 0)

      End With

    End If

  End Sub

  ''' <summary>
  ''' The bookmark goes on page index 0, so at least one page must have been rendered by this point.
  ''' </summary>
  Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)

    ' Create our bookmark.
    Me.Document.Pages.Item(0).AddBookmark(Me.Name, 0)

    ' The bookmark is added before the base end logic runs.
    MyBase.OnReportEnd(sender, e)
  End Sub

End Class
End Namespace
