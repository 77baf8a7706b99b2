' Lays out narrative pictures in a grid of columns, either as a standalone addendum with a title,
' figure-set headings and bookmarks, or inline inside a narrative without them. The constructor
' picks the variation from whether a data set is passed, and copies the column count and caption
' style from the matching picture options. OnReportStart applies formatting, shows or hides the
' addendum sections, squares the picture box and stacks the caption under it. The Format handlers
' then fill figure-set headings and per-picture captions row by row. When the narrative summary is
' running without photos, the picture box is hidden and captions are suppressed.
Option Strict On
Option Explicit On

Imports DorraNex.Residential.Printing.Options
Imports DorraNex.Residential.Printing.DAL
Imports DorraNex.Common.Printing.Formatting
Imports DorraNex.Residential.Printing.Overlays
Imports BriroZo.ActiveReports.Reports
Imports DataDynamics.ActiveReports
Imports FormatDAL = DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess

Namespace Reports
Public Class NarrativePicturesReport
    Inherits EnhancedReport

#Region " Private Members "

    ''' <summary>
    ''' Every format lookup in this report uses this group name, so all of its formatting entries
    ''' come from the same group.
    ''' </summary>
    Private Const c_PrintFormatGroupName As String = "Images"
    Public ReadOnly PrintOptions As PrintOptions
    Public ReadOnly Variation As ReportVariation
    ''' <summary>
    ''' Seeded from the addendum or inline options in the constructor, then possibly forced to None
    ''' in OnReportStart and ThisDetail_Format. Nothing sets it back, so once None it stays None for
    ''' the rest of the run.
    ''' </summary>
    Public CaptionStyle As CaptionStyleEnum

    Private FigureSet As Integer
    Private NarrativeLineNumber As String
    Private NarrativeSummary As String
#End Region

#Region " Constructors "

    Public Sub New(ByVal PrintOptions As PrintOptions)
        ' Passing Nothing for the data set selects the inline variation, so no header or footer
        ' overlay is applied.
        Me.New(PrintOptions, Nothing, Nothing, Nothing)
    End Sub

    Public Sub New(ByVal PrintOptions As PrintOptions, ByVal CommonHeader As CommonHeader, ByVal CommonFooter As CommonFooter, ByVal ReportData As NarrativesDataSet)
        MyBase.New("Addendum Pictures")
        InitializeComponent()

        Me.PrintOptions = PrintOptions

        ' The presence of ReportData alone decides the variation, and CommonHeader and
        ' CommonFooter are only used in the addendum branch.
        If Not ReportData Is Nothing Then
            'Initial setup for Addendum Pictures
            Variation = ReportVariation.Addendum

            Me.Name = PrintOptions.AddendumPictureOptions.Title
            Me.DataSource = ReportData.NarrativePictures
            Me.HeaderOverlay = CommonHeader
            Me.FooterOverlay = CommonFooter
            ' Goes through the PicturesPerRow property, which sets the detail section's column
            ' count, so each picture occupies one column.
            Me.PicturesPerRow = PrintOptions.AddendumPictureOptions.PicturesPerRow
            Me.CaptionStyle = PrintOptions.AddendumPictureOptions.CaptionStyle
            Me.AddDefaultBookmark = True
        Else
            'Since this is an Inline picture option, set the
            'variation and allow the report to be located.
            Variation = ReportVariation.Inline

            Me.PicturesPerRow = PrintOptions.InlinePictureOptions.PicturesPerRow
            Me.CaptionStyle = PrintOptions.InlinePictureOptions.CaptionStyle
            Me.AddDefaultBookmark = False 'Since we are inline, we have no bookmark
        End If
    End Sub

#End Region

#Region " Public Accessors "

    ''' <summary>
    ''' Maps straight onto the detail section's columns; for example, 3 lays three pictures across
    ''' before starting a new row.
    ''' </summary>
    Public Property PicturesPerRow() As Integer
        Get
            Return DetailSection.ColumnCount
        End Get

        Set(ByVal Value As Integer)
            DetailSection.ColumnCount = Value
        End Set
    End Property

    Public Property PictureSpacing() As Single
        Get
            Return DetailSection.ColumnSpacing
        End Get

        Set(ByVal Value As Single)
            DetailSection.ColumnSpacing = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "

    Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportStart(sender, e)

        OnStatusChanged("Creating Pictures...", "Assembling Report...")

        'Format the report and all its controls
        ApplyPrintFormattingOptions()

        'Set the visibility
        Dim bAddendumVariation As Boolean = Variation = ReportVariation.Addendum
        ' The title and figure-set sections belong only to the addendum; inline pictures print as
        ' bare detail rows.
        ReportTitleHeader.Visible = bAddendumVariation
        AddendumFigureSetHeader.Visible = bAddendumVariation
        AddendumFigureSetFooter.Visible = bAddendumVariation

        'Span controls as needed
        SpanControls(tbReportTitle, tbNoData, tbAddendumFigureSetName, tbFigureSetDescription)
        SpanControls(pbNarrativePicture, tbCaption)

        'Make sure we get square pictures
        With pbNarrativePicture
            ' Runs after SpanControls, so the height matches whatever width the picture box has at
            ' this point.
            .Height = .Width
        End With

        ' A running summary with photos shows the picture, while one without photos hides it and
        ' drops captions. When no summary is running, the picture is always shown.
        If PrintOptions.NarrativeOptions.SummaryIsRunning Then
            If PrintOptions.NarrativeOptions.SummaryPhotos Then
                'We are rolling down, and including picture summaries
                pbNarrativePicture.Visible = True
            Else
                'We are rolling down, but not including picture summaries
                pbNarrativePicture.Visible = False

                CaptionStyle = CaptionStyleEnum.None
            End If
        Else
            pbNarrativePicture.Visible = True
        End If

        ' The stack holds only the picture when there are no captions, so no empty caption space
        ' is reserved below it.
        If CaptionStyle = CaptionStyleEnum.None Then
            'This is common for stand-alone pictures reports (no narratives)
            'OR if we're including Picture Summaries (No separate narrative
            'by definition)
            StackControls( _
                StackInfo(pbNarrativePicture, 0.1F, 0.0F))

            tbCaption.Visible = False
        Else
            tbCaption.Visible = True

            StackControls( _
                StackInfo(pbNarrativePicture, 0.1F, 0.0F), _
                StackInfo(tbCaption, 0.02F, 0.0F))
        End If

        'Size the section
        ThisDetail.SizeToFit(True)
    End Sub

    ''' <summary>
    ''' Hides the figure-set header and detail rows; only the addendum variation shows the formatted
    ''' no-data header, while inline prints nothing.
    ''' </summary>
    Private Sub NarrativePicturesReport_NoData(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NoData
        AddendumFigureSetHeader.Visible = False
        ThisDetail.Visible = False

        If Variation = ReportVariation.Addendum Then
            NoDataHeader.Visible = True
            ApplyTextboxFormatting(tbNoData, PrintOptions.FormatOptions.FindByNameGroupName("NoDataLabel", c_PrintFormatGroupName))
        End If
    End Sub

    Private Sub AddendumFigureSetHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddendumFigureSetHeader.Format
        If Me.NoDataEventFired Then Return
        ' Matches the hidden picture box set up in OnReportStart, so no figure-set heading or
        ' bookmark is produced for a photo-less summary.
        If PrintOptions.NarrativeOptions.SummaryIsRunning And Not PrintOptions.NarrativeOptions.SummaryPhotos Then Return

        Dim Pictures As NarrativesDataSet.NarrativePicturesRow = CType(AddendumFigureSetHeader_DataRow.Value, NarrativesDataSet.NarrativePicturesRow)
        ' The parent narrative is reached through the named relation so its label can be quoted in
        ' the description.
        Dim Narratives As NarrativesDataSet.NarrativesRow = CType(Pictures.GetParentRow("FK_Narratives_NarrativePictures"), NarrativesDataSet.NarrativesRow)

        Dim FS As DataDynamics.ActiveReports.TextBox = tbAddendumFigureSetName
        ' An ordinal of 2 gives "Figure Set 2" and a bookmark of the report name, a backslash,
        ' then "Figure Set 2", nesting each set under the report title.
        FS.Text = "Figure Set " & CStr(Pictures.FigureSet_Ordinal)
        AddendumFigureSetHeader.AddBookmark(Me.Name & "\" & FS.Text)

        tbFigureSetDescription.Text = String.Format("[Ref. Line {0}] {1}", Narratives.Narrative_Label, Pictures.Narrative_Summary)

        OnStatusChanged(String.Format("Creating Pictures...{0}{1}", ControlChars.NewLine, tbAddendumFigureSetName.Text), "Assembling Report...")
    End Sub

    Private Sub ThisDetail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThisDetail.Format
        If Me.NoDataEventFired Then Return

        Dim NarrativePicture As NarrativesDataSet.NarrativePicturesRow

        NarrativePicture = CType(ThisDetail_DataRow.Value, NarrativesDataSet.NarrativePicturesRow)

        ' Either check alone can force captions off, and because CaptionStyle is a field, the
        ' change carries over to every later row.
        If Not PrintOptions.NarrativeOptions.SummaryPhotos And PrintOptions.NarrativeOptions.SummaryIsRunning Then
            CaptionStyle = CaptionStyleEnum.None
        End If

        If Not PrintOptions.NarrativeOptions.PrintPhotoCaptions Then
            CaptionStyle = CaptionStyleEnum.None
        End If

        ' With LabelAndCaption, label "3" and caption "Roof", the caption reads "Figure 3 - Roof".
        Select Case CaptionStyle
            Case CaptionStyleEnum.None
                tbCaption.Text = String.Empty

            Case CaptionStyleEnum.LabelOnly
                tbCaption.Text = String.Format("Figure {0}", NarrativePicture.Figure_Label)

            Case CaptionStyleEnum.LabelAndCaption
                tbCaption.Text = String.Format("Figure {0} - {1}", NarrativePicture.Figure_Label, NarrativePicture.Figure_Caption)

        End Select

    End Sub

    Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.OnReportEnd(sender, e)
    End Sub

#End Region

#Region " Private Support Elements "

    ''' <summary>
    ''' Each textbox is looked up by its own name within the Images group; a name with no match
    ''' leaves that textbox as designed.
    ''' </summary>
    Private Sub ApplyPrintFormattingOptions()
        With PrintOptions.FormatOptions
            ApplyTextboxFormatting(tbReportTitle, .FindByNameGroupName("Title", c_PrintFormatGroupName))
            ApplyTextboxFormatting(tbAddendumFigureSetName, .FindByNameGroupName("FigureSetName", c_PrintFormatGroupName))
            ApplyTextboxFormatting(tbFigureSetDescription, .FindByNameGroupName("FigureSetDesc", c_PrintFormatGroupName))
            ApplyTextboxFormatting(tbCaption, .FindByNameGroupName("ImageCaption", c_PrintFormatGroupName))
        End With
    End Sub

    Private Sub ApplyTextboxFormatting(ByVal TB As DataDynamics.ActiveReports.TextBox, ByVal Format As FormatDAL.PrintFormatObjectsRow)
        ' Without a format row the textbox keeps its existing visibility, font and text.
        If Format Is Nothing Then Return

        With Format
            TB.Visible = .Visible

            ' Alignment, font and colour are applied only to visible textboxes; a hidden one keeps
            ' its previous settings.
            If TB.Visible Then
                TB.Alignment = CType(.Alignment, TextAlignment)
                TB.Font = .Font
                TB.ForeColor = .ForeColor

                ' The stored text replaces the textbox content only when the mask carries the Text
                ' flag, so other entries style the control without changing what it says.
                If (.FormatMask And FormatDAL.FormatMask.Text) <> 0 Then
                    TB.Text = .Text
                End If
            End If
        End With
    End Sub

#End Region

#Region " Nested Types "

    ''' <summary>
    ''' Chosen once in the constructor and read by OnReportStart and NoData to decide which sections
    ''' appear.
    ''' </summary>
    Enum ReportVariation
        Inline  'We are printing the report inserted into the Narrative
        Addendum 'We are printing only a specific Addendum
    End Enum

#End Region

End Class
End Namespace
