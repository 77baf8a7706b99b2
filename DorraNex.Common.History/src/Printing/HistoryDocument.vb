' Builds a printable inspection history document from a table of history rows and an optional date
' range. The constructor runs the whole build at once: it runs a HistoryReport, appends that
' report's pages to this document, then stamps "Page n of m" on every page. The stamp's position,
' font and alignment come from a HistoryFooter instance. The wait cursor is shown while the build
' runs.
Imports System.Windows.Forms
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.ActiveReports.Documents

Namespace Printing
    <CLSCompliant(False)> _
    Public Class HistoryDocument
        Inherits EnhancedDocument
        'Data members
        Private ReadOnly _myHistTable As InspectionHistoryAccess.InspectionHistoryDataTable
        Private ReadOnly _startDate As Nullable(Of Date)
        Private ReadOnly _endDate As Nullable(Of Date)
        Private ReadOnly _HistoryFooter As HistoryFooter

        Sub New(ByVal startDate As Nullable(Of Date), ByVal endDate As Nullable(Of Date), ByVal ht As InspectionHistoryAccess.InspectionHistoryDataTable)
            _HistoryFooter = New HistoryFooter()
            Dim oldCur As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            _myHistTable = ht
            _startDate = startDate
            _endDate = endDate
            ' Runs after the fields are set, because ExecuteReport reads the dates and the table.
            ExecuteReport()
            Cursor.Current = oldCur
        End Sub

        ''' <summary>
        ''' The history document of these rows and dates, built at once.
        ''' </summary>
        Public Shared Function Instance(ByVal startDate As Nullable(Of Date), ByVal endDate As Nullable(Of Date), ByVal ht As InspectionHistoryAccess.InspectionHistoryDataTable) As HistoryDocument
            Return New HistoryDocument(startDate, endDate, ht)
        End Function

        Public ReadOnly Property prop_StartDate() As Nullable(Of Date)
            Get
                Return _startDate
            End Get
        End Property

        Public ReadOnly Property prop_EndDate() As Nullable(Of Date)
            Get
                Return _endDate
            End Get
        End Property

        Private Sub ExecuteReport()
            Dim oldCur As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            Dim activitiesReport As New HistoryReport(prop_StartDate, prop_EndDate, _myHistTable, Nothing, Nothing)
            ExecAndAddReport(activitiesReport, Me)
            ' Stamping must follow the append so that Pages.Count includes every report page.
            StampHistoryPageNos()
            Cursor.Current = Cursors.WaitCursor
        End Sub

        Private Sub ExecAndAddReport(ByVal R As EnhancedReport, ByVal EnhancedDocument As EnhancedDocument)
            With R
                ' Run fills .Document before it is appended, and the report is disposed only after
                ' the append.
                .Run(True)
                EnhancedDocument.AppendDocument(.Document)
                .Dispose()
            End With
        End Sub

        Private Function StampHistoryPageNos() As Integer
            Dim pg As Integer = 1
            Dim stampstring As String = "Inspection History - Page {0} of {1}"
            Dim y As Single
            Dim leftMargin As Single
            With _HistoryFooter
                Dim footerSettings As PageSettings = CType(_HistoryFooter, ActiveReport3).PageSettings
                leftMargin = footerSettings.Margins.Left
                ' The stamp's top edge sits at the footer text box's offset within the last footer
                ' band. Example: paper height 11, footer height 0.5, text box top 0.1 gives y =
                ' 10.6.
                y = CType(_HistoryFooter, ActiveReport3).PageSettings.PaperHeight - CType(_HistoryFooter, EnhancedReport).PageFooterSection.Height + .tbPageNo.Top
                Dim width As Single = CType(_HistoryFooter, ActiveReport3).PrintWidth
                Dim height As Single = .tbPageNo.Height
                Dim docPage As Page
                For Each docPage In Pages
                    With docPage
                        .Font = _HistoryFooter.tbPageNo.Font
                        .TextAlignment = _HistoryFooter.tbPageNo.Alignment
                        .ForeColor = Drawing.Color.White
                        .ForeColor = Drawing.Color.Black
                        ' With 3 pages, the second page reads "Inspection History - Page 2 of 3".
                        .DrawText(String.Format(stampstring, pg, Pages.Count), leftMargin, y, width, height)
                        pg = pg + 1
                    End With
                Next
            End With
            ' Returns one more than the page count, since pg is incremented after each stamp.
            Return pg
        End Function

    End Class
End Namespace
