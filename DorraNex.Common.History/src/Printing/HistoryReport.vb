Option Compare Text
Option Explicit On

Imports DD = DataDynamics.ActiveReports

Namespace Printing
    ''' <summary>
    ''' The inspection history list as printed: a title with the date range, one line per entry
    ''' (date, inspection, city, client, status, total) and the count and sum of the totals.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Class HistoryReport
        Inherits BriroZo.ActiveReports.Reports.EnhancedReport

        Private Shared ReadOnly Columns() As String = {"DateOfInspection", "Name", "AddressCity", "ClientName", "Status", "Total"}
        Private Shared ReadOnly Captions() As String = {"Date", "Inspection", "City", "Client", "Status", "Total"}
        Private Shared ReadOnly Widths() As Single = {0.9!, 1.9!, 1.2!, 1.4!, 0.8!, 0.8!}

        Public Sub New(ByVal StartDate As Date?, ByVal EndDate As Date?, ByVal HistoryTable As InspectionHistoryAccess.InspectionHistoryDataTable, _
                       ByVal HeaderOverlay As BriroZo.ActiveReports.Reports.OverlayReport, ByVal FooterOverlay As BriroZo.ActiveReports.Reports.OverlayReport)
            MyBase.New("Inspection History", HeaderOverlay, FooterOverlay)
            PageSettings.Margins = New DD.Document.Margins(0.75, 0.75, 0.75, 0.75)

            Dim Range As String = "All Dates"
            If StartDate.HasValue OrElse EndDate.HasValue Then
                Range = String.Format("{0} - {1}", If(StartDate.HasValue, StartDate.Value.ToShortDateString(), ""), If(EndDate.HasValue, EndDate.Value.ToShortDateString(), ""))
            End If

            ' Every page starts with the title, the date range and the column captions.
            Dim Heading As New DD.PageHeader
            Heading.Height = 0.85!
            Heading.Controls.Add(NewTextBox("Inspection History", 0, 0, 7, 0.3!, "font-size: 14pt; font-weight: bold; "))
            Heading.Controls.Add(NewTextBox(Range, 0, 0.3!, 7, 0.25!, Nothing))
            Dim Detail As New DD.Detail
            Detail.Height = 0.2!
            Dim Left As Single = 0
            For i As Integer = 0 To Columns.Length - 1
                Heading.Controls.Add(NewTextBox(Captions(i), Left, 0.6!, Widths(i), 0.2!, "font-weight: bold; "))
                Dim Field As DD.TextBox = NewTextBox(Nothing, Left, 0, Widths(i), 0.2!, Nothing)
                Field.DataField = Columns(i)
                If Columns(i) = "DateOfInspection" Then Field.OutputFormat = "d"
                If Columns(i) = "Total" Then Field.OutputFormat = "#,##0.00"
                Detail.Controls.Add(Field)
                Left += Widths(i)
            Next

            Dim Totals As New DD.ReportFooter
            Totals.Height = 0.3!
            Dim Count As DD.TextBox = NewTextBox(Nothing, 0, 0.05!, 3, 0.2!, "font-weight: bold; ")
            Count.Text = String.Format("{0} inspection(s)", HistoryTable.Rows.Count)
            Dim Sum As DD.TextBox = NewTextBox(Nothing, Left - Widths(Widths.Length - 1), 0.05!, Widths(Widths.Length - 1), 0.2!, "font-weight: bold; ")
            Sum.DataField = "Total"
            Sum.SummaryType = DD.SummaryType.GrandTotal
            Sum.SummaryFunc = DD.SummaryFunc.Sum
            Sum.OutputFormat = "#,##0.00"
            Totals.Controls.Add(Count)
            Totals.Controls.Add(Sum)

            Sections.Add(Heading)
            Sections.Add(Detail)
            Sections.Add(Totals)
            Sections.Add(New DD.PageFooter With {.Height = 0})
            DataSource = HistoryTable
        End Sub

        Private Shared Function NewTextBox(ByVal Text As String, ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single, ByVal Style As String) As DD.TextBox
            Dim Box As New DD.TextBox
            Box.Text = Text
            Box.Left = Left
            Box.Top = Top
            Box.Width = Width
            Box.Height = Height
            If Style IsNot Nothing Then Box.Style = Style
            Return Box
        End Function
    End Class
End Namespace
