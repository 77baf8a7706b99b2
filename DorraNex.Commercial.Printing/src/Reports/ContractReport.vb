' Renders one contract as a printable report. The constructor stores the contract and the
' StandAlone flag, and puts a company header overlay on the first page. OnReportStart fills the
' title, date, client, site address and rich-text body from the contract and its inspection.
' OnReportEnd runs once the document pages exist and adds a bookmark to page one, with the default
' bookmark switched off. StandAlone decides whether that bookmark sits at the top level or under a
' "Contracts" node.
Imports DorraNex.Common
Imports DorraNex.Common.Objects
Imports HelperFunctions = DorraNex.Common.HelperFunctions
Imports DorraNex.Common.Controls
Imports DorraNex.Commercial.Objects

Namespace Reports
Public Class ContractReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

#Region " Constructor "
    Public ReadOnly Contract As Contract
    Public ReadOnly CompanyInfoHeader As Printing.Overlays.CompanyInfoHeader
    Public ReadOnly StandAlone As Boolean

    ''' <summary>
    ''' Passes Nothing as the header, so the other constructor supplies a default CompanyInfoHeader.
    ''' </summary>
    Public Sub New(ByVal Contract As Contract, ByVal StandAlone As Boolean)
        Me.New(Nothing, Contract, StandAlone)
    End Sub

    Public Sub New(ByVal CompanyInfoHeader As Printing.Overlays.CompanyInfoHeader, ByVal Contract As Contract, ByVal StandAlone As Boolean)
        MyBase.New("Contract: " & Contract.Name)

        InitializeComponent()
        ' After this, both FirstPageHeaderOverlay and the CompanyInfoHeader field are never
        ' Nothing.
        If CompanyInfoHeader Is Nothing Then CompanyInfoHeader = New Printing.Overlays.CompanyInfoHeader
        Me.FirstPageHeaderOverlay = CompanyInfoHeader

        Me.CompanyInfoHeader = CompanyInfoHeader
        Me.Contract = Contract
        Me.StandAlone = StandAlone
        Me.AddDefaultBookmark = False
    End Sub
#End Region

#Region " OnReportStart, OnReportEnd "

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportStart(sender, e)

        SpanControls(tbName, rtbContent)
        ExtendControls(tbDate, tbClientInfo, tbInspectionInfo)

        tbDate.Text = Contract.Inspection.DateRange.FormattedString(BriroZo.Enums.LineFormatStyleEnum.MultiLine)

        ' With no client, the whole client group is hidden instead of being left empty.
        If Client Is Nothing Then
            Me.ClientInfoGroup.Visible = False
        Else
            tbClientInfo.Text = Client.Name.Trim.ToUpper
            ' The test uses the plain multi-line address, but the ", "-separated form is what gets
            ' appended, so an all-blank address adds no extra line.
            If Client.Address.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine).Trim.Length > 0 Then tbClientInfo.Text &= ControlChars.NewLine & Client.Address.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine, ", ")
        End If

        tbInspectionInfo.Text = Contract.Inspection.SiteAddress.FormattedAddress(BriroZo.Enums.LineFormatStyleEnum.MultiLine, ", ")
        ' An empty site address hides the inspection group.
        If tbInspectionInfo.Text.Length = 0 Then Me.InspectionInfoGroup.Visible = False

        tbName.Text = Contract.Name.ToUpper
        rtbContent.RTF = Contract.Content
    End Sub

    ''' <summary>
    ''' Read from the contract's inspection on every call and may be Nothing, which OnReportStart
    ''' checks for.
    ''' </summary>
    Public ReadOnly Property Client() As Contact
        Get
            Return Contract.Inspection.Client
        End Get
    End Property

    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportEnd(sender, e)

        ' Base OnReportEnd runs first so that page one exists, and the bookmark targets position 0
        ' on that page.
        With Me.Document.Pages(0)
            If Me.StandAlone Then
                .AddBookmark(Contract.Name, 0)
            Else
                ' When StandAlone is False, the backslash nests the bookmark under a "Contracts"
                ' parent.
                .AddBookmark("Contracts" & "\" & Contract.Name, 0)
            End If
        End With
    End Sub

#End Region

End Class
End Namespace
