' Builds a printable report page from one inspection document row, with a title, RTF body, client
' and address blocks and a signature block. The constructor stores the row and print options,
' attaches the header and footer overlays and decides which blocks show. When the report starts,
' named formatting rows from the "Document" group are applied to five textboxes. Only after that
' are the title, body, address and client text filled in from the row and the inspection.
Option Explicit On
Option Strict On

Imports DA = DorraNex.Common.DAL.InspectionAccess
Imports DF = DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess
Imports DataDynamics.ActiveReports

Namespace Reports
    Partial Public Class DocumentReport
        Inherits BriroZo.ActiveReports.Reports.EnhancedReport
        ''' <summary>
        ''' All five formatting lookups pair their object name with this group name.
        ''' </summary>
        Private Const c_PrintFormatGroupName As String = "Document"

        Public ReadOnly Printoptions As Options.PrintOptions
        Public ReadOnly DocumentRow As DA.InspectionDocumentsRow

        Public Sub New(ByVal PrintOptions As Options.PrintOptions, _
               ByVal FirstPageHeaderOverlay As BriroZo.ActiveReports.Reports.OverlayReport, _
               ByVal FooterOverlay As BriroZo.ActiveReports.Reports.OverlayReport, _
               ByVal DocumentRow As DA.InspectionDocumentsRow, _
               ByVal ShowTitle As Boolean, _
               ByVal ShowClientBlock As Boolean, _
               ByVal ShowAddressBlock As Boolean, _
               ByVal ShowSignatureBlock As Boolean)
            ' The base constructor reads DocumentRow.Name, so a Nothing row fails here before any
            ' field is set.
            MyBase.New(DocumentRow.Name)
            InitializeComponent()
            Me.DocumentRow = DocumentRow
            Me.Printoptions = PrintOptions
            Me.FirstPageHeaderOverlay = FirstPageHeaderOverlay
            Me.FooterOverlay = FooterOverlay
            Me.TitleBlock.Visible = ShowTitle
            ' A block shows only when the caller asks for it and the matching narrative option is
            ' on. For example, ShowClientBlock True with ContractClient False hides the client
            ' block.
            Me.ClientBlock.Visible = ShowClientBlock AndAlso PrintOptions.NarrativeOptions.ContractClient
            Me.AddressBlock.Visible = ShowAddressBlock AndAlso PrintOptions.NarrativeOptions.ContractAddress
            Me.SignatureBlock.Visible = ShowSignatureBlock AndAlso PrintOptions.NarrativeOptions.ContractSignature
        End Sub

        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
            MyBase.OnReportStart(sender, e)
            ' Formatting runs before the text assignments below. Text from formatting rows
            ' therefore survives only on the two label textboxes, while the title, client info and
            ' address are overwritten.
            ApplyPrintFormattingOptions()

            SpanControls(tbTitle, rtbContent)
            ExtendControls(tbClientInfo)

            With DocumentRow
                tbTitle.Text = .Name
                rtbContent.RTF = .Content
            End With

            tbInspectionAddress.Text = PrintOptions.Inspection.InspectionAddress.Format

            ' With no client set, a visible placeholder replaces the text instead of failing on
            ' .Contact.
            If PrintOptions.Inspection.Client Is Nothing Then
                tbClientInfo.Text = "[ERROR: Client Info Not Set]"
            Else
                tbClientInfo.Text = PrintOptions.Inspection.Client.Contact.Format
            End If
        End Sub

        Private Sub ApplyPrintFormattingOptions()
            With PrintOptions.FormatOptions
                ApplyTextboxFormatting(tbTitle, .FindByNameGroupName("Title", c_PrintFormatGroupName))
                ApplyTextboxFormatting(tbClientInfo, .FindByNameGroupName("ClientInfo", c_PrintFormatGroupName))
                ApplyTextboxFormatting(tbClientLabel, .FindByNameGroupName("ClientInfoLabel", c_PrintFormatGroupName))
                ApplyTextboxFormatting(tbInspectionAddress, .FindByNameGroupName("Address", c_PrintFormatGroupName))
                ApplyTextboxFormatting(tbAddressLabel, .FindByNameGroupName("AddressLabel", c_PrintFormatGroupName))
            End With
        End Sub

        Private Sub ApplyTextboxFormatting(ByVal TB As TextBox, ByVal Format As DF.PrintFormatObjectsRow)
            ' When no formatting row matches, the textbox keeps its designer settings.
            If Format Is Nothing Then Return
            With Format
                TB.Visible = .Visible
                ' A hidden textbox keeps its existing alignment, font, colour and text.
                If TB.Visible Then
                    TB.Alignment = CType(.Alignment, TextAlignment)
                    TB.Font = .Font
                    TB.ForeColor = .ForeColor
                    ' FormatMask holds bit flags, and the text is replaced only when the Text bit
                    ' is set.
                    If (.FormatMask And DF.FormatMask.Text) <> 0 Then
                        TB.Text = .Text
                    End If
                End If
            End With
        End Sub

    End Class
End Namespace
