Imports DataDynamics.ActiveReports
Imports BriroZo.ActiveReports.Reports

Namespace Overlays
    ''' <summary>
    ''' The notice drawn across every page of a report printed in demo mode (see
    ''' OverlayHelper.StampSampleMessage).
    ''' </summary>
    Public Class SampleStamp
        Inherits OverlayReport

        Public Const StampText As String = "SAMPLE REPORT - DEMO VERSION"

        Public Sub New()
            MyBase.New("Sample Stamp")
            PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(0.75, 0, 0, 0)
            Dim Header As New PageHeader() With {.Height = 6}
            Dim Stamp As New TextBox() With {.Text = StampText, .Top = 4.5!, .Height = 1, .Width = 7}
            Stamp.Style = "font-family: Arial; font-size: 28pt; font-weight: bold; text-align: center; "
            Stamp.ForeColor = Color.FromArgb(110, Color.Gray)
            Header.Controls.Add(Stamp)
            Sections.Add(Header)
            Sections.Add(New Detail() With {.Height = 0})
            Sections.Add(New PageFooter() With {.Height = 0})
            Run()
        End Sub
    End Class
End Namespace
