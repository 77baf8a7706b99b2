Imports DataDynamics.ActiveReports
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Residential.Printing.DAL

Namespace Reports
    ''' <summary>
    ''' The affiliations and certifications page: the certifications text, then the selected
    ''' affiliations' images with their captions, three to a row.
    ''' </summary>
    Public Class AffilCertReport
        Inherits EnhancedReport

        Public ReadOnly PrintOptions As Options.PrintOptions
        Public ReadOnly ReportData As AffiliationsDataSet

        Private ReadOnly tbTitle As New TextBox() With {.Height = 0.35!, .Width = 6.5!}
        Private ReadOnly rtbCertifications As New RichTextBox() With {.Top = 0.45!, .Height = 0.25!, .Width = 6.5!}
        Private ReadOnly picAffiliation As New Picture() With {.DataField = "ImageData", .Height = 1.5!, .Width = 2.0!, .SizeMode = SizeModes.Zoom}
        Private ReadOnly tbCaption As New TextBox() With {.DataField = "Caption", .Top = 1.55!, .Height = 0.25!, .Width = 2.0!}

        Public Sub New(ByVal PrintOptions As Options.PrintOptions, ByVal CompanyInfoHeader As OverlayReport, _
                       ByVal CommonHeader As OverlayReport, ByVal CommonFooter As OverlayReport, _
                       ByVal ReportData As AffiliationsDataSet)
            MyBase.New("Affiliations and Certifications", CommonHeader, CommonFooter, CompanyInfoHeader, Nothing)
            Me.PrintOptions = PrintOptions
            Me.ReportData = ReportData

            tbTitle.Text = Name
            tbTitle.Style = "font-size: 16pt; font-weight: bold; text-align: center; "
            tbCaption.Style = "font-size: 9pt; text-align: center; "
            Dim Header As New ReportHeader() With {.Height = 0.8!}
            Header.Controls.Add(tbTitle)
            Header.Controls.Add(rtbCertifications)
            Dim Detail As New Detail() With {.Height = 2.0!, .ColumnCount = 3, .ColumnSpacing = 0.25!}
            Detail.Controls.Add(picAffiliation)
            Detail.Controls.Add(tbCaption)
            Sections.Add(Header)
            Sections.Add(New PageHeader())
            Sections.Add(Detail)
            Sections.Add(New PageFooter())
            Sections.Add(New ReportFooter() With {.Height = 0})

            DataSource = ReportData.Affiliations
        End Sub

        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
            MyBase.OnReportStart(sender, e)
            SpanControls(tbTitle, rtbCertifications)

            Dim Certifications As String = String.Empty
            If ReportData.Certifications.Rows.Count > 0 AndAlso Not ReportData.Certifications.Rows(0).IsNull("Value") Then
                Certifications = CStr(ReportData.Certifications.Rows(0)("Value"))
            End If
            ' Certifications may be kept as RTF or as plain text.
            Try
                rtbCertifications.RTF = Certifications
            Catch ex As Exception
                rtbCertifications.Text = Certifications
            End Try
        End Sub
    End Class
End Namespace
