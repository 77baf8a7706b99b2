' Builds a narratives report from a narratives data set in one of two forms: an inline summary
' inside a main report, or a full stand-alone addendum with its own header, footer and bookmarks.
' The constructor picks the data view and builds a narrative-type colour map. OnReportStart then
' applies format options, sizes the line-number column and sets which sections show. During the
' run, FetchData fills bookmark fields, and each group's Format handler styles its band. Per
' narrative, a single shared pictures subreport is given that narrative's picture rows. Every
' Format handler returns early once NoData has fired, because NoData hides all bands.
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.NarrativeTypeAccess
Imports DorraNex.Residential.Printing.DAL
Imports DorraNex.Residential.Printing.DAL.NarrativesDataSet
Imports DorraNex.Common.Printing
Imports DorraNex.Residential.Printing.Options.PrintOptionsDataSet
Imports DorraNex.Residential.Printing.Options
Imports DorraNex.Residential.Printing.Overlays
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess
Imports DorraNex.Residential.Printing.Enums
Imports DorraNex.Common
Imports BriroZo.RTF
Imports BriroZo.ActiveReports.Reports
Imports BriroZo.Formatting
Imports BriroZo

Namespace Reports
Public Class NarrativesReport
    Inherits EnhancedReport

    ''' <summary>
    ''' Group key passed with each element name to FindByNameGroupName, so all format lookups in
    ''' this report come from the same option group.
    ''' </summary>
    Private Const c_PrintFormatGroupName As String = "Narratives"

    ''' <summary>
    ''' Set only through the public constructor chosen. It decides the data view, default
    ''' bookmarking, section page breaks, whether full or summary text prints, and which
    ''' PrintInlineImages option applies.
    ''' </summary>
    Public Enum ReportVariation
        ''' <summary>This report variation prints within the body of a main report</summary>
        InlineSummary
        ''' <summary>This report variation prints as a complete stand-alone addendum report.</summary>
        FullStandAlone
    End Enum

#Region "Fields"

    Public ReadOnly PrintOptions As PrintOptions
    Public ReadOnly Variation As ReportVariation
    Public ReadOnly ReportData As NarrativesDataSet
    ''' <summary>
    ''' Maps a narrative type name to its print colour, filled once in the constructor from
    ''' MainNarrativeTypes and read by the type and narrative Format handlers.
    ''' </summary>
    Public ReadOnly NarrativeTypeColors As Dictionary(Of String, Color)

    ''' <summary>
    ''' A single instance is reused for every detail row; ThisDetail_Format swaps its DataSource for
    ''' each narrative.
    ''' </summary>
    Private WithEvents InlineNarrativePicturesReport As NarrativePicturesReport

    ''' <summary>A string containing the font table entry for the font used in this report's Narratives.</summary>
    ''' <remarks>We can use FontTableEntry to replace font table entries of pasted-in rich text narrative content
    ''' to ensure the font used will precisely match the font used on our narrative texts in screen, printed, and
    ''' previewed outputs.</remarks>
    Private FontTableEntry As String

#End Region

    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal ReportData As NarrativesDataSet)
        ' Inline form: no header or footer overlays, and it uses the summary data view.
        Me.New(PrintOptions, Nothing, Nothing, ReportVariation.InlineSummary, ReportData)
    End Sub

    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal CommonHeader As OverlayReport, ByVal CommonFooter As OverlayReport, ByVal ReportData As NarrativesDataSet)
        ' Stand-alone form: takes the shared overlays and uses the full-report data view.
        Me.New(PrintOptions, CommonHeader, CommonFooter, ReportVariation.FullStandAlone, ReportData)
    End Sub

    Private Sub New(ByVal PrintOptions As PrintOptions, ByVal CommonHeader As CommonHeader, ByVal CommonFooter As CommonFooter, ByVal Variation As ReportVariation, ByVal ReportData As NarrativesDataSet)
        MyBase.New(PrintOptions.NarrativeOptions.Title)

        InitializeComponent()

        Me.PrintOptions = PrintOptions
        Me.ReportData = ReportData
        Me.Variation = Variation

        Me.HeaderOverlay = CommonHeader
        Me.FooterOverlay = CommonFooter

        Me.NarrativeTypeColors = New Dictionary(Of String, Color)
        For Each ThisNarrType As NarrativeTypesRow In MainNarrativeTypes.Rows
            ' Dictionary.Add throws on a repeated key, so type names in MainNarrativeTypes must be
            ' unique.
            Me.NarrativeTypeColors.Add(ThisNarrType.Name, ThisNarrType.Color)
        Next

        Me.InlineNarrativePicturesReport = New NarrativePicturesReport(PrintOptions)
        ' Left and top margins of 1, right and bottom of 0.
        Me.PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(1, 0, 1, 0)

        Select Case Variation
            Case ReportVariation.FullStandAlone
                Me.AddDefaultBookmark = True
                ' Stand-alone reports get a default bookmark and list every narrative through the
                ' FullReport view.
                Me.DataSource = ReportData.Narratives.Views.FullReport

            Case ReportVariation.InlineSummary
                Me.AddDefaultBookmark = False
                Me.DataSource = ReportData.Narratives.Views.SummaryReport
        End Select
    End Sub

    ''' <summary>
    ''' True exactly when the section group header forces a new page before it. The setter maps
    ''' False to NewPage.None.
    ''' </summary>
    Public Property SectionPageBreaks() As Boolean
        Get
            Return (Me.grpSection.NewPage = DataDynamics.ActiveReports.NewPage.Before)
        End Get
        Set(ByVal NewValue As Boolean)
            ' If true, start each section on a new page.
            Me.grpSection.NewPage = (IIf(NewValue, DataDynamics.ActiveReports.NewPage.Before, DataDynamics.ActiveReports.NewPage.None))
        End Set
    End Property

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportStart(sender, e)

        ' Format options are applied before the layout below is measured, and the narrative box
        ' then takes the line-label font so both share one face.
        ApplyPrintFormattingOptions()
        Me.rtbNarrative.Font = Me.tbNarrativeLineLabel.Font

        Dim MaxLineNumberWidth As Single = 0
        Dim LineNumberWidth As Single = 0
        ' Measures every narrative label at an effectively unlimited width (10000 inches), keeping
        ' the widest so all rows share one label column. Example: labels measuring 0.2" and 0.35"
        ' give 0.35", and 0.40" after padding.
        For Each CurNarr As NarrativesRow In Me.ReportData.Narratives
            With BriroZo.Utils.Text.CalcReqTextSize(CurNarr.Narrative_Label, Me.tbNarrativeLineLabel.Font, 10000, GraphicsUnit.Inch)
                LineNumberWidth = .Width
            End With

            MaxLineNumberWidth = Math.Max(LineNumberWidth, MaxLineNumberWidth)
        Next

        ' Add 1/20" padding to right of line numbers
        MaxLineNumberWidth += 0.05
        ' The label column width also becomes the left edge of the narrative, picture and
        ' figure-reference controls, so their text lines up after the widest label.
        Me.tbNarrativeLineLabel.Width = MaxLineNumberWidth

        ' Move the text left of all textboxes that are indented
        Me.rtbNarrative.Left = MaxLineNumberWidth
        Me.srvNarrativePictures.Left = MaxLineNumberWidth
        Me.tbFigureSetRef.Left = MaxLineNumberWidth

        ' Calculate font table entry to replace in rich textboxes
        Me.FontTableEntry = RTFProcessor.GetFontTableEntry(Me.rtbNarrative.Font)

        Me.SpanControls(Me.tbSection, Me.tbCategory, Me.tbComponent, Me.tbNarrativeType, Me.tbNoData)

        ' Section notes are hidden only for the inline variation with SummaryDisclaimers off; the
        ' stand-alone variation always shows them.
        If Not Me.PrintOptions.NarrativeOptions.SummaryDisclaimers And Me.Variation = ReportVariation.InlineSummary Then
            Me.rtbSectionNotes.Visible = False
        Else
            Me.rtbSectionNotes.Visible = True
        End If

        If PrintOptions.NarrativeOptions.SectionNumbering Then
            Me.tbNarrativeLineLabel.Visible = True
        Else
            Me.tbNarrativeLineLabel.Visible = False
        End If

        ' Condensed sections hide category and component notes, and only section notes are
        ' spanned.
        If PrintOptions.NarrativeOptions.CondenseSections Then
            Me.rtbCategoryNotes.Visible = False
            Me.rtbComponentNotes.Visible = False
            Me.SpanControls(Me.rtbSectionNotes)
        Else
            Me.rtbCategoryNotes.Visible = True
            Me.rtbComponentNotes.Visible = True
            Me.SpanControls(Me.rtbSectionNotes, Me.rtbCategoryNotes, Me.rtbComponentNotes)
        End If

        Me.ExtendControls(Me.rtbNarrative, Me.srvNarrativePictures, Me.tbFigureSetRef)

        ' Page breaks per section are honoured only in the stand-alone variation; inline output
        ' never breaks.
        If Me.Variation = ReportVariation.FullStandAlone Then
            Me.SectionPageBreaks = PrintOptions.NarrativeOptions.SectionPageBreaks
        Else
            Me.SectionPageBreaks = False
        End If

        ' Sizes the shared pictures subreport to the subreport control's width instead of its
        ' designed width.
        With Me.InlineNarrativePicturesReport
            .AutoSizeDesignerWidth = False
            .DesignerWidth = Me.srvNarrativePictures.Width
        End With
    End Sub

    ''' <summary>
    ''' Declares the three bookmark fields so FetchData can assign them for each row.
    ''' </summary>
    Private Sub NarrativesReport_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        With Me.Fields
            .Add("Section_Bookmark")
            .Add("Category_Bookmark")
            .Add("Component_Bookmark")
        End With
    End Sub

    Private Sub BuildingReport_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData
        ' With an empty view there is no current row to read, so no bookmark fields are filled.
        If CType(Me.DataSource, DataView).Count = 0 Then Exit Sub

        Dim CurNarr As NarrativesRow = Me.Fields("DataRow").Value
        With CurNarr
            ' NarrativesTOCDepth sets how many path levels get bookmarks, each path built from the
            ' report name. Example: depth 1 fills Section and Category but leaves Component unset;
            ' a negative depth fills none.
            If PrintOptions.TOCOptions.NarrativesTOCDepth >= 0 Then
                Me.Fields("Section_Bookmark").Value = String.Format("{0}\{1}", Me.Name, .Section_Name)
            End If
            If PrintOptions.TOCOptions.NarrativesTOCDepth >= 1 Then
                Me.Fields("Category_Bookmark").Value = String.Format("{0}\{1}\{2}", Me.Name, .Section_Name, .Category_Name)
            End If
            If PrintOptions.TOCOptions.NarrativesTOCDepth >= 2 Then
                Me.Fields("Component_Bookmark").Value = String.Format("{0}\{1}\{2}\{3}", Me.Name, .Section_Name, .Category_Name, .Component_Name)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows only the no-data header and hides every group band and the detail. The Format handlers
    ''' check NoDataEventFired so they do no work for hidden bands.
    ''' </summary>
    Private Sub NarrativesReport_NoData(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NoData
        Me.NoDataHeader.Visible = True
        Me.ApplyTextboxFormatting(Me.tbNoData, PrintOptions.FormatOptions.FindByNameGroupName("NoDataLabel", c_PrintFormatGroupName))
        Me.grpSection.Visible = False
        Me.grpCategory.Visible = False
        Me.grpComponent.Visible = False
        Me.grpNarrativeType.Visible = False
        Me.grpNarrative.Visible = False
        Me.ThisDetail.Visible = False
        Me.grpFigureSetRef.Visible = False
        Me.grpNarrativeTypeFooter.Visible = False
    End Sub

    Private Sub grpSection_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpSection.Format
        If MyBase.NoDataEventFired Then Exit Sub

        If Me.Variation = ReportVariation.FullStandAlone Then
            ' Bookmarks are added only in the stand-alone variation, and only when the label text
            ' is not blank.
            MyBase.AddBookmarkIfNotBlank(Me.grpSection, Me.lblSectionBookmark.Text)
        End If
    End Sub

    Private Sub grpCategory_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpCategory.Format
        If MyBase.NoDataEventFired Then Exit Sub

        If Me.Variation = ReportVariation.FullStandAlone Then
            MyBase.AddBookmarkIfNotBlank(Me.grpCategory, Me.lblCategoryBookmark.Text)
        End If
    End Sub

    Private Sub grpComponent_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpComponent.Format
        If MyBase.NoDataEventFired Then Exit Sub

        If Me.Variation = ReportVariation.FullStandAlone Then
            MyBase.AddBookmarkIfNotBlank(Me.grpComponent, Me.lblComponentBookmark.Text)
        End If
    End Sub

    Private Sub grpNarrativeType_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpNarrativeType.Format
        If MyBase.NoDataEventFired Then Exit Sub

        ' Formatting is applied before the text check, so the warning and colours below override
        ' any ForeColor that comes from the format options.
        Me.ApplyTextboxFormatting(Me.tbNarrativeType, PrintOptions.FormatOptions.FindByNameGroupName("NarrativeType", c_PrintFormatGroupName))
        With Me.tbNarrativeType
            ' An empty type prints a red warning bar in place of the type name.
            If .Text Is Nothing OrElse .Text.Length = 0 Then
                .Text = "The following narrative is missing a Narrative Type! Please Correct in the inspection!"
                .BackColor = Color.Red
                .ForeColor = Color.White
            Else
                .BackColor = Color.Transparent
                .ForeColor = Color.Black
                ' Known types print in their mapped colour; unknown names stay black.
                If Me.NarrativeTypeColors.ContainsKey(.Text) Then
                    .ForeColor = Me.NarrativeTypeColors(.Text)
                End If
            End If
        End With
    End Sub

    Private Sub grpNarrative_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpNarrative.Format
        If MyBase.NoDataEventFired Then Exit Sub

        Dim CurNarr As NarrativesRow = Me.ThisDetail_DataRow.Value

        ' Show full narrative in FullStandAlone variation or when SummaryNotes options is on 
        Dim NarrativesControl = Me.rtbNarrative

        With NarrativesControl
            If Me.Variation = ReportVariation.FullStandAlone Then
                ' Full text is loaded as RTF first; if it is not valid RTF the assignment throws,
                ' and the same text is loaded as plain text.
                Try
                    .RTF = CurNarr.Narrative_FullText
                Catch ex As Exception
                    .Text = CurNarr.Narrative_FullText
                End Try
            Else
                If Me.PrintOptions.NarrativeOptions.SummaryNotes Then
                    Try
                        .RTF = CurNarr.Narrative_FullText
                    Catch ex As Exception
                        .Text = CurNarr.Narrative_FullText
                    End Try
                Else
                    ' Summary text is always loaded as plain text.
                    .Text = CurNarr.Narrative_Summary
                End If
            End If

            ' Whatever the source, the font table is replaced and a single size is forced, so
            ' pasted rich text prints in the report's own font and size.
            .RTF = RTFProcessor.ReplaceFontTable(.RTF, Me.FontTableEntry)
            .RTF = RTFProcessor.ForceSingleFontSize(.RTF, .Font.Size)

            Dim NarrativeTextLength As Integer = .Text.Length

            ' The override colours both the line label and the whole narrative by selecting all
            ' text, then clears the selection length so later selection steps start clean.
            If CurNarr.OverrideNarrativeColor AndAlso Me.NarrativeTypeColors.ContainsKey(CurNarr.Narrative_Type) Then
                Me.tbNarrativeLineLabel.ForeColor = Me.NarrativeTypeColors(CurNarr.Narrative_Type)

                .SelectionStart = 0
                .SelectionLength = .Text.Length
                .SelectionColor = Me.tbNarrativeLineLabel.ForeColor
                .SelectionLength = 0
            Else
                Me.tbNarrativeLineLabel.ForeColor = System.Drawing.Color.Black
            End If

            ' Texts under 100 characters stay left-aligned. Longer ones are justified across the
            ' whole selected text; for example, a 250-character narrative is justified.
            If NarrativeTextLength < 100 Then
                .SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
            Else
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                .SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Justify
                .SelectionLength = 0
            End If
        End With
    End Sub

    Private Sub ThisDetail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ThisDetail.Format
        If MyBase.NoDataEventFired Then Exit Sub

        Dim CurNarr As NarrativesRow = Me.ThisDetail_DataRow.Value
        With CurNarr
            ' Pictures print inline only when the narrative has a figure set (ordinal above zero)
            ' and the PrintInlineImages option for the current variation is on.
            If .FigureSet_Ordinal > 0 AndAlso _
                ((Me.Variation = ReportVariation.FullStandAlone AndAlso Me.PrintOptions.NarrativeOptions.PrintInlineImages) OrElse _
                 (Me.Variation = ReportVariation.InlineSummary AndAlso Me.PrintOptions.SummaryOptions.PrintInlineImages)) Then
                ' Picks this narrative's picture rows through the named relation and hands them to
                ' the shared subreport.
                Dim NarrPics As DataRow() = .GetChildRows("FK_Narratives_NarrativePictures")
                Me.InlineNarrativePicturesReport.DataSource = NarrPics
                With Me.srvNarrativePictures
                    .Visible = True
                    .Report = Me.InlineNarrativePicturesReport
                End With
            Else
                With Me.srvNarrativePictures
                    .Visible = False
                    ' Detaching the report along with hiding it keeps the previous narrative's
                    ' pictures from being rendered.
                    .Report = Nothing
                End With
            End If
        End With
    End Sub

    Private Sub grpFigureSetRef_Format(ByVal sender As Object, ByVal e As EventArgs) Handles grpFigureSetRef.Format
        If MyBase.NoDataEventFired Then Exit Sub

        Dim CurNarr As NarrativesRow = Me.grpFigureSetRef_DataRow.Value
        With CurNarr
            ' A figure-set reference is printed only when the addendum pictures section is
            ' selected for printing, so the referenced section exists in the output.
            If .FigureSet_Ordinal > 0 AndAlso Me.PrintOptions.SelectedPrintSections.IsPrintSectionSelected(PrintSectionTypeEnum.AddendumPictures) Then
                ' Same variation-to-option mapping as ThisDetail_Format. It decides whether the
                ' reference points to additional images beyond the inline ones.
                Dim blnInlineImages As Boolean = IIf(Me.Variation = ReportVariation.InlineSummary, Me.PrintOptions.SummaryOptions.PrintInlineImages, Me.PrintOptions.NarrativeOptions.PrintInlineImages)
                Dim strInlineOrExternal As String = IIf(blnInlineImages, "additional", "related,")

                ' Example: with inline images on, ordinal 3 and addendum title "Pictures", this
                ' prints "For additional images, see Figure Set 3 in the 'Pictures' section".
                Me.tbFigureSetRef.Text = String.Format("For {0} images, see Figure Set {1} in the '{2}' section", strInlineOrExternal, .FigureSet_Ordinal, Me.PrintOptions.AddendumPictureOptions.Title)
                Me.tbFigureSetRef.Visible = True
            Else
                Me.tbFigureSetRef.Visible = False
            End If
        End With
    End Sub

    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.OnReportEnd(sender, e)
    End Sub

    ''' <summary>
    ''' Relays the pictures subreport's status changes through this report's own StatusChanged
    ''' notification.
    ''' </summary>
    Private Sub InlineNarrativePicturesReport_StatusChanged(ByVal sender As Object, ByVal e As BriroZo.ActiveReports.Reports.EnhancedReport.StatusChangedEventArgs) Handles InlineNarrativePicturesReport.StatusChanged
        OnStatusChanged(e)
    End Sub

    Private Sub ApplyPrintFormattingOptions()
        With PrintOptions.FormatOptions
            ' A format with no match leaves the control as designed; see ApplyTextboxFormatting.
            Me.ApplyTextboxFormatting(Me.tbSection, .FindByNameGroupName("Section", c_PrintFormatGroupName))
            Me.ApplyTextboxFormatting(Me.tbCategory, .FindByNameGroupName("Category", c_PrintFormatGroupName))
            Me.ApplyTextboxFormatting(Me.tbComponent, .FindByNameGroupName("Component", c_PrintFormatGroupName))
            Me.ApplyTextboxFormatting(Me.tbFigureSetRef, .FindByNameGroupName("SeeFigureSetText", c_PrintFormatGroupName))
        End With
    End Sub

    Private Sub ApplyTextboxFormatting(ByVal TB As DataDynamics.ActiveReports.TextBox, ByVal Format As PrintFormatObjectsRow)
        ' A missing format row leaves every property of the textbox unchanged.
        If Format Is Nothing Then Exit Sub

        With Format
            TB.Visible = .Visible
            ' Style is copied only for visible boxes, and Text is replaced only when the format
            ' mask includes the Text flag; otherwise the bound or designed text remains.
            If TB.Visible Then
                TB.Alignment = .Alignment
                TB.Font = .Font
                TB.ForeColor = .ForeColor
                If (.FormatMask And FormatMask.Text) <> 0 Then TB.Text = .Text
            End If
        End With
    End Sub
End Class
End Namespace
