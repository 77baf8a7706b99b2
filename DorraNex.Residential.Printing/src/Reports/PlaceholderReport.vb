Imports DataDynamics.ActiveReports
Imports BriroZo.ActiveReports.Reports

Namespace Reports
    ''' <summary>
    ''' The page printed for a selected section that has no report of its own: its title only.
    ''' </summary>
    Public Class PlaceholderReport
        Inherits EnhancedReport

        Public Sub New(ByVal Title As String, ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport)
            MyBase.New(Title, HeaderOverlay, FooterOverlay)
            Dim tbTitle As New TextBox() With {.Text = Title, .Height = 0.3!, .Width = 6.5!}
            tbTitle.Style = "font-size: 16pt; font-weight: bold; text-align: center; "
            Dim Detail As New Detail() With {.Height = 0.5!}
            Detail.Controls.Add(tbTitle)
            Sections.Add(New PageHeader())
            Sections.Add(Detail)
            Sections.Add(New PageFooter())
        End Sub
    End Class
End Namespace
