' Prints a list of inspection contacts, one detail section per row of the table given to the
' constructor. On report start, formatting options from the "Contacts" group are applied to the
' type, name and info textboxes. Each detail format then fills the name and contact info from its
' row. It hides rows whose name is blank, and otherwise lays the text out beside an optional photo
' before sizing the section.
Imports BriroZo.ActiveReports
Imports DataDynamics.ActiveReports
Imports DorraNex.Common
Imports DorraNex.Common.Objects
Imports DorraNex.Common.DAL.InspectionAccess
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess

Namespace Reports
    Public Class ContactsReport
        Inherits BriroZo.ActiveReports.Reports.EnhancedReport

        Private ReadOnly PrintOptions As DorraNex.Residential.Printing.Options.PrintOptions

        Private Const c_PrintFormatGroupName As String = "Contacts"

        Public Sub New(ByVal PrintOptions As Options.PrintOptions, ByVal ReportData As InspectionContactsDataTable)
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Globals.AppendSelfReferencingColumn(ReportData)

            Me.PrintOptions = PrintOptions
            Me.DataSource = ReportData

        End Sub

        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
            Call MyBase.OnReportStart(sender, e)

            Me.SpanControls(tbContactType, BottomLine)

            Call ApplyPrintFormattingOptions()
        End Sub
        ''' <summary>
        ''' The same detail section formats every row, so each pass must reset visibility and layout
        ''' rather than rely on the previous row's state.
        ''' </summary>
        Private Sub ThisDetail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ThisDetail.Format
            Dim Row As InspectionContactsRow = DirectCast(lblDataRow.Value, InspectionContactsRow)
            With Row.Contact
                tbContactName.Text = .Name.Trim
                tbContactInfo.Text = .Format(ContactInfo.Formatoptions.AllButName).Trim
            End With
            ' A blank name, including a name of only spaces, hides the whole row and skips the
            ' layout steps.
            If tbContactName.Text.Length = 0 Then
                ThisDetail.Visible = False
                Return
            End If
            ThisDetail.Visible = True
            With picContactPhoto
                If Row.IsPhotoDataNull OrElse Row.PhotoData.Length = 0 Then
                    picContactPhoto.Visible = False
                    SpanControls(tbContactName)
                    tbContactName.Left = picContactPhoto.Left
                Else
                    picContactPhoto.Visible = True
                    ' The photo keeps its aspect ratio but is capped at 1.25 times its width: with
                    ' width 1, a 200x100 image gives height 0.5, while a 100x200 image gives
                    ' min(2, 1.25) = 1.25.
                    picContactPhoto.Height = Math.Min(picContactPhoto.Width * (picContactPhoto.Image.Height / picContactPhoto.Image.Width), picContactPhoto.Width * 1.25)
                    tbContactName.Left = picContactPhoto.Left + picContactPhoto.Width + 0.08
                End If
            End With
            tbContactInfo.Left = tbContactName.Left
            ExtendControls(tbContactName, tbContactInfo)
            AutoAdjustControlHeight(tbContactName, tbContactInfo)
            StackControls(tbContactName, tbContactInfo)
            With Me.ThisDetail
                .SizeToFit(True)
                ' The extra 0.125 is added after SizeToFit and leaves a gap below each contact.
                .Height += 0.125
            End With

        End Sub

        Private Sub ApplyPrintFormattingOptions()
            With PrintOptions.FormatOptions
                ApplyTextboxFormatting(tbContactType, .FindByNameGroupName("ContactType", c_PrintFormatGroupName))
                ApplyTextboxFormatting(tbContactName, .FindByNameGroupName("ContactName", c_PrintFormatGroupName))
                ApplyTextboxFormatting(tbContactInfo, .FindByNameGroupName("ContactInfo", c_PrintFormatGroupName))
            End With
        End Sub

        Private Sub ApplyTextboxFormatting(ByVal TB As DataDynamics.ActiveReports.TextBox, ByVal Format As PrintFormatObjectsRow)
            ' Without a matching format row, the textbox keeps its designed settings.
            If Format Is Nothing Then
                Return
            End If

            With Format
                TB.Visible = .Visible
                If TB.Visible Then
                    TB.Alignment = .Alignment
                    TB.Font = .Font
                    TB.ForeColor = .ForeColor
                    ' Fixed text from the format replaces the textbox text only when the mask
                    ' includes the Text flag.
                    If (.FormatMask And FormatMask.Text) <> 0 Then
                        TB.Text = .Text
                    End If
                End If
            End With
        End Sub

    End Class
End Namespace
