' Prints one building's narratives as an ActiveReports report, nested by unit, division, section,
' category, component and narrative type, with optional inline pictures and figure-set references.
' The constructor binds the narratives table as the data source and records the print options.
' OnReportStart creates the inline pictures subreport, ThisDetail_Format feeds it each narrative's
' child picture rows, and OnReportEnd disposes it. DataInitialize adds calculated bookmark fields,
' FetchData fills them per record up to the chosen TOC depth, and each group's Format handler adds
' a bookmark from its label. When NoData fires, only the building-unit header stays visible and it
' carries a single building-level bookmark.
Imports BriroZo.DB
Imports DorraNex.Common
Imports DorraNex.Common.Printing.Reports
Imports DorraNex.Commercial.Printing.Reports
Imports DorraNex.Commercial.Printing.DataSets
Imports DorraNex.Commercial.Printing.Objects
Imports DorraNex.Commercial.Printing.Overlays
Imports DorraNex.Commercial.Printing.Utils
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Controls

Namespace Reports
Public Class BuildingNarrativesReport
    Inherits BriroZo.ActiveReports.Reports.EnhancedReport

    Public ReadOnly PrintOptions As PrintOptions
    Public ReadOnly BuildingName As String
    Public ReadOnly TOCDepth As PrintOptions.NarrativesTocDepthEnum
    ''' <summary>
    ''' Created in OnReportStart, reused for every detail record, then disposed and cleared in
    ''' OnReportEnd, so it is Nothing outside a report run.
    ''' </summary>
    Private InlineNarrativePicturesReport As NarrativePicturesReport
    ''' <summary>
    ''' True only when the Addendum Pictures print section is selected; grpFigureSetRef_Format shows
    ''' figure-set references only when it is set.
    ''' </summary>
    Private ReadOnly HasAddendumPictures As Boolean
    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal BuildingName As String, ByVal DataTable As BuildingReportDataSet.NarrativesDataTable)
        ' Builds the report with no common header or footer.
        Me.New(PrintOptions, Nothing, Nothing, BuildingName, DataTable)
    End Sub
    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal CommonHeader As CommonHeader, ByVal CommonFooter As CommonFooter, ByVal BuildingName As String, ByVal DataTable As BuildingReportDataSet.NarrativesDataTable)
        ' The title joins the building name with " Narratives", so "North Wing" gives "North Wing
        ' Narratives".
        MyBase.New(String.Format("{0} Narratives", BuildingName), CommonHeader, CommonFooter)

        InitializeComponent()
        ' Turned off so that bookmarks come only from the group Format handlers below.
        AddDefaultBookmark = False

        Me.PrintOptions = PrintOptions
        Me.BuildingName = BuildingName
        ' Goes through the DataTable property, which stores the table in DataSource, so the
        ' narratives rows become the report's records.
        Me.DataTable = DataTable
        Me.TOCDepth = PrintOptions.TOCOptions.NarrativesTOCDepth

        ' Any exception while looking up the section row is treated as the section not being
        ' selected.
        Try
            HasAddendumPictures = PrintOptions.GetPrintSectionRow(PrintOptions.PrintSectionTypeEnum.AddendumPictures).Selected
        Catch ex As Exception
            HasAddendumPictures = False
        End Try

        Me.PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(1, 0, 0.5, 0)
    End Sub

    Public Property DataTable() As BuildingReportDataSet.NarrativesDataTable
        Get
            Return DataSource
        End Get
        Set(ByVal Value As BuildingReportDataSet.NarrativesDataTable)
            DataSource = Value
        End Set
    End Property

    Protected Overloads Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportStart(sender, e)
        SpanControls(DesignerWidth - 0.5, tbBuildingUnit, tbDivision, tbSection, tbCategory, tbComponent, tbNarrativeType, tbNoData)
        ExtendControls(DesignerWidth - 0.5, rtbFullText, srvNarrativePictures, tbFigureSetRef)
        ' Gives the narrative text the same font as the line-number box so the two read alike.
        rtbFullText.Font = tbNarrativeLineNumber.Font

        ' Built once per run rather than per record, and sized to the subreport control's width so
        ' the configured pictures per row fit inside it.
        InlineNarrativePicturesReport = New NarrativePicturesReport(PrintOptions, NarrativePicturesReport.ReportTypeEnum.Inline)
        With InlineNarrativePicturesReport
            .AutoSizeDesignerWidth = False
            .DesignerWidth = srvNarrativePictures.Width
            .PicturesPerRow = PrintOptions.NarrativeInlineImagesOptions.ImagesPerRow
            .ShowCaptions = PrintOptions.NarrativeInlineImagesOptions.PrintCaptions
        End With
    End Sub
    ''' <summary>
    ''' The calculated fields must exist before FetchData runs, because FetchData writes their
    ''' values for each record.
    ''' </summary>
    Private Sub BuildingReport_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        With Fields
            .Add("BuildingUnitHeading")
            .Add("BuildingUnitBookmark")
            .Add("DivisionBookmark")
            .Add("SectionBookmark")
            .Add("CategoryBookmark")
            .Add("ComponentBookmark")
        End With
    End Sub
    Private Sub BuildingReport_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        Dim BuildingName, UnitName, DivisionName, SectionName, CategoryName, ComponentName As String
        BuildingName = Fields.Item("BuildingName").Value
        UnitName = Fields.Item("UnitName").Value
        DivisionName = Fields.Item("DivisionName").Value
        SectionName = Fields.Item("SectionName").Value
        CategoryName = Fields.Item("CategoryName").Value
        ComponentName = Fields.Item("ComponentName").Value

        ' For example, building "North Wing" and unit "Unit 2" give the heading "North Wing: Unit
        ' 2".
        Fields.Item("BuildingUnitHeading").Value = String.Format("{0}: {1}", BuildingName, UnitName)

        ' The depth checks are cumulative. A depth of 3 fills the unit, division and section
        ' bookmarks as paths such as Buildings\North Wing\Unit 2\Div\Sec, and leaves the category
        ' and component fields unassigned.
        If PrintOptions.TOCOptions.NarrativesTOCDepth >= 1 Then _
            Fields.Item("BuildingUnitBookmark").Value = String.Format("Buildings\{0}\{1}", BuildingName, UnitName)                                   'BuildingUnit
        If PrintOptions.TOCOptions.NarrativesTOCDepth >= 2 Then _
            Fields.Item("DivisionBookmark").Value = String.Format("Buildings\{0}\{1}\{2}", BuildingName, UnitName, DivisionName)                      'Division
        If PrintOptions.TOCOptions.NarrativesTOCDepth >= 3 Then _
            Fields.Item("SectionBookmark").Value = String.Format("Buildings\{0}\{1}\{2}\{3}", BuildingName, UnitName, DivisionName, SectionName)      'Section
        If PrintOptions.TOCOptions.NarrativesTOCDepth >= 4 Then _
            Fields.Item("CategoryBookmark").Value = String.Format("Buildings\{0}\{1}\{2}\{3}\{4}", BuildingName, UnitName, DivisionName, SectionName, CategoryName)   'Category
        If PrintOptions.TOCOptions.NarrativesTOCDepth >= 5 Then _
            Fields.Item("ComponentBookmark").Value = String.Format("Buildings\{0}\{1}\{2}\{3}\{4}\{5}", BuildingName, UnitName, DivisionName, SectionName, CategoryName, ComponentName) 'Component
    End Sub
    Private Sub BuildingNarrativesReport_NoData(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NoData
        ' With no records, only the no-data header and the building-unit group stay visible.
        NoDataHeader.Visible = True
        grpDivision.Visible = False
        grpSection.Visible = False
        grpCategory.Visible = False
        grpComponent.Visible = False
        grpNarrativeType.Visible = False
        grpNarrative.Visible = False
        ThisDetail.Visible = False
        grpNarrativeTypeFooter.Visible = False
    End Sub
    Private Sub grpBuildingUnit_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpBuildingUnit.Format
        ' In the no-data case the heading shows just the building name, under the single bookmark
        ' Buildings\<name>\Narratives.
        If NoDataEventFired Then
            tbBuildingUnit.Text = BuildingName
            AddBookmarkIfNotBlank(grpBuildingUnit, String.Format("Buildings\{0}\Narratives", BuildingName))
        Else
            AddBookmarkIfNotBlank(grpBuildingUnit, lblBuildingUnitBookmark.Text)
        End If
    End Sub
    Private Sub grpDivision_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpDivision.Format
        ' Each lower group skips its bookmark when there is no data, since those groups are
        ' hidden.
        If NoDataEventFired Then Exit Sub
        AddBookmarkIfNotBlank(grpDivision, lblDivisionBookmark.Text)
    End Sub
    Private Sub grpSection_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpSection.Format
        If NoDataEventFired Then Exit Sub
        AddBookmarkIfNotBlank(grpSection, lblSectionBookmark.Text)
    End Sub
    Private Sub grpCategory_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpCategory.Format
        If NoDataEventFired Then Exit Sub
        AddBookmarkIfNotBlank(grpCategory, lblCategoryBookmark.Text)
    End Sub
    Private Sub grpComponent_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpComponent.Format
        If NoDataEventFired Then Exit Sub
        AddBookmarkIfNotBlank(grpComponent, lblComponentBookmark.Text)
    End Sub
    Private Sub grpNarrativeType_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpNarrativeType.Format
        If NoDataEventFired Then Exit Sub

        With tbNarrativeType
            ' A null or empty narrative type is replaced by a red warning banner so the gap shows
            ' up in print.
            If (.Text Is Nothing) OrElse (.Text.Length = 0) Then
                .Text = "The following narrative is missing it's 'Narrative Type'! Please Correct in the inspection!"
                .BackColor = Color.Red
                .ForeColor = Color.White
            Else
                ' The colours are reset on every format, so a red banner from an earlier group
                ' does not carry over to a valid type.
                .BackColor = Color.Transparent
                .ForeColor = Color.Black
            End If
        End With
    End Sub
    Private Sub grpNarrative_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpNarrative.Format
        If NoDataEventFired Then Exit Sub
        With rtbFullText
            ' Both branches justify the rich text. The override branch also applies the font
            ' chosen in the print options.
            If PrintOptions.NarrativeOptions.OverrideNarrativeFont Then
                'Forcing font and second string to sete for the default to be justified or not
                .RTF = BriroZo.RichText.SimpleFormat(.RTF, PrintOptions.NarrativeFont, TXTextControl.HorizontalAlignment.Justify, True)
            Else
                .RTF = BriroZo.RichText.SimpleAlign(.RTF, TXTextControl.HorizontalAlignment.Justify, True)
            End If
        End With
    End Sub
    Private Sub ThisDetail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThisDetail.Format
        ' Releases the document rendered for the previous record before the shared subreport is
        ' bound again. This runs even in the no-data case.
        InlineNarrativePicturesReport.Document.Dispose()
        If NoDataEventFired Then Exit Sub
        ' The record index field gives the position of the current row within the narratives
        ' table.
        Dim DataRow As BuildingReportDataSet.NarrativesRow = DataSource(ThisDetail_RecordIndex.Value)
        ' Pictures are bound only when inline images are enabled and the narrative has a
        ' FigureSetID greater than zero. Otherwise the subreport is hidden and unbound.
        If PrintOptions.NarrativeOptions.PrintInlineImages AndAlso DataRow.FigureSetID > 0 Then
            ' Picture rows are the narrative's children through the
            ' Narratives_to_NarrativePictures relation.
            Dim DataRows() As DataRow = DataRow.GetChildRows("Narratives_to_NarrativePictures")
            InlineNarrativePicturesReport.DataSource = DataRows
            With srvNarrativePictures
                .Visible = True
                .Report = InlineNarrativePicturesReport
            End With
        Else
            With srvNarrativePictures
                .Visible = False
                .Report = Nothing
            End With
            ' A height of zero collapses the detail band, so narratives without pictures leave no
            ' gap.
            ThisDetail.Height = 0
        End If
    End Sub
    Private Sub grpFigureSetRef_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpFigureSetRef.Format
        If NoDataEventFired Then Exit Sub
        Dim DataRow As BuildingReportDataSet.NarrativesRow = DataSource(grpFigureSetRef_RecordIndex.Value)
        ' For FigureSetID 7 with inline images on, the text is "Also see figure set 7", because
        ' the pictures already appear inline. With inline images off, it is "See figure set 7".
        If (DataRow.FigureSetID > 0) AndAlso (HasAddendumPictures) Then
            If PrintOptions.NarrativeOptions.PrintInlineImages Then
                tbFigureSetRef.Text = String.Format("Also see figure set {0}", DataRow.FigureSetID)
            Else
                tbFigureSetRef.Text = String.Format("See figure set {0}", DataRow.FigureSetID)
            End If
            tbFigureSetRef.Visible = True
        Else
            tbFigureSetRef.Visible = False
        End If
    End Sub
    Protected Overloads Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportEnd(sender, e)
        ' Disposes the subreport created in OnReportStart and clears the field so it cannot be
        ' reused after the run.
        InlineNarrativePicturesReport.Dispose()
        InlineNarrativePicturesReport = Nothing
    End Sub

End Class
End Namespace
