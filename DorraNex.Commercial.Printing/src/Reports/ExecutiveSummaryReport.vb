' Builds the "Executive Summary" section of a printed inspection report. The constructor stores
' the inspection and print options, fixes the page margins and sets the costs title text.
' OnReportStart then fills in the title and the justified summary text and decides whether the
' probable-costs detail is shown. When it is shown, a ProbableCostsReport built from the
' inspection's cost data is placed, centred, in a subreport control. Each time the detail section
' is formatted, it adds a bookmark.
Imports BriroZo.ActiveReports.DataDynamicsEx
Imports BriroZo.ActiveReports
Imports DorraNex.Common
Imports DorraNex.Common.Objects
Imports DorraNex.Common.DataSets

Namespace Reports

    Public Class ExecutiveSummaryReport
        Inherits BriroZo.ActiveReports.Reports.EnhancedReport

        Sub New(ByVal PrintOptions As Printing.Objects.PrintOptions, ByVal HeaderOverlay As BriroZo.ActiveReports.Reports.OverlayReport, ByVal FooterOverlay As BriroZo.ActiveReports.Reports.OverlayReport, ByVal Inspection As Commercial.Objects.Inspection)
            MyBase.New("Executive Summary", HeaderOverlay, FooterOverlay)

            'This call is required by the Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.
            Me.Inspection = Inspection
            Me.PrintOptions = PrintOptions
            ' The margins are fixed here and do not depend on PrintOptions.
            Me.PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(1, 0, 1, 0)

            'Translations based on PrintOptions
            Me.tbProbableCostsTitle.Text = PrintOptions.ExecutiveSummaryOptions.ProbableCostsTitle
        End Sub

        Public ReadOnly Inspection As Commercial.Objects.Inspection
        Public ReadOnly PrintOptions As Printing.Objects.PrintOptions

        ''' <summary>
        ''' Designer components are released only when disposing is True, but the base class is
        ''' always called so that it can release its own resources in both cases.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (Components Is Nothing) Then
                    Components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)

        End Sub

#Region " Report Events "

        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
            MyBase.OnReportStart(sender, e)

            'Span certain controls that don't inherently span report
            SpanControls(New DataDynamics.ActiveReports.ARControl() { _
                         Me.tbTitle, _
                         Me.rtbExecutiveSummary, _
                         Me.tbProbableCostsTitle, _
                         Me.srvProbableCosts})

            StackControls(0.25, _
                          StackInfo(Me.tbProbableCostsTitle, 0, 0), _
                          StackInfo(Me.srvProbableCosts, 0, 0))

            ' An empty Name hides the whole title header instead of printing a blank title.
            If Name.Length > 0 Then
                tbTitle.Text = Name
            Else
                Me.TitleHeader.Visible = False
            End If

            'rtbExecutiveSummary
            With rtbExecutiveSummary
                .RTF = Me.Inspection.ExecutiveSummary
                ' The entire text is selected before setting the alignment, so justification
                ' applies to every paragraph of the RTF and not just the first.
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                .SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Justify
            End With

            'Prepare the Dataset(s)
            Dim ProbableCostsDataSet As ProbableCostsDataSetEx = _
            New ProbableCostsDataSetEx
            ProbableCostsDataSet.DataFile = Me.Inspection.ProbableCostsDataFile

            'Create the DataTable instance
            Dim ProbableCostTypesDataTable As ProbableCostTypesDataTableEx = _
            New ProbableCostTypesDataTableEx(ProbableCostsDataSet.ProbableCosts, PrintOptions.ExecutiveSummaryOptions.PrintEmptyCostTypes)

            'Change the visible condition on the detail
            Me.FormDetail.Visible = PrintOptions.ExecutiveSummaryOptions.PrintProbableCosts AndAlso _
                ProbableCostTypesDataTable.Rows.Count > 0

            ' The subreport is built only when the detail will print, which is when costs are
            ' requested and the cost-type table has at least one row.
            If Me.FormDetail.Visible Then

                'Create the report instance
                Dim report As New ProbableCostsReport(Me.PrintOptions, _
                                                       ProbableCostTypesDataTable, _
                                                       ProbableCostsDataSet.ProbableCosts)

                With Me.srvProbableCosts
                    .Width = report.PrintWidth
                    ' Width is set before Left because Left depends on it. For example, a
                    ' PrintWidth of 7.5 and a subreport width of 5 give Left = 1.25.
                    .Left = (Me.PrintWidth - .Width) / 2
                    .Report = report
                End With

            End If

        End Sub


        ''' <summary>
        ''' The backslash nests the costs title under the report name in the bookmark tree.
        ''' </summary>
        Private Sub FormDetail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles FormDetail.Format

            'Make bookmark section
            Me.FormDetail.AddBookmark(Me.Name & "\" & Me.tbProbableCostsTitle.Text)

        End Sub

#End Region

    End Class

End Namespace
