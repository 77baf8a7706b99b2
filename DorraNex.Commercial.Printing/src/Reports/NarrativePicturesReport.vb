' Builds a report of pictures attached to narrative lines, grouped into figure sets by
' NarrativeLineNumber and laid out across several columns in the detail band. OnReportStart sizes
' and stacks the controls before any data is read. DataInitialize adds a computed field that
' FetchData fills for each row. Format handlers then label each figure set and load each picture
' file from the row located through the hidden RecordIndex label. ReportType decides whether the
' title, figure set bands, no-data message and bookmarks appear.
Imports System.Drawing
Imports DorraNex.Common
Imports DorraNex.Common.Printing
Imports DorraNex.Commercial.Printing.Objects
Imports DorraNex.Commercial.Printing.DataSets.BuildingReportDataSet

Imports DataDynamics.ActiveReports
Imports BriroZo.ActiveReports
Imports BriroZo.ActiveReports.Reports

Namespace Reports

    Public Class NarrativePicturesReport
        Inherits EnhancedReport

        ''' <summary>
        ''' Addendum shows the title header, the figure set header and footer, the no-data message
        ''' and the report bookmark; Inline hides all of them.
        ''' </summary>
        Public Enum ReportTypeEnum
            Addendum
            Inline
        End Enum
        Public ReadOnly PrintOptions As Objects.PrintOptions
        Public ReadOnly ReportType As ReportTypeEnum
        ''' <summary>
        ''' This is read only in OnReportStart, so it must be set before the report runs.
        ''' </summary>
        Public ShowCaptions As Boolean

        Private FigureSet As Int32
        Private NarrativeLineNumber, NarrativeSummary As String
        ''' <summary>
        ''' This is the root of the bookmark tree: the first page gets this name, and each figure
        ''' set bookmark is nested under it.
        ''' </summary>
        Private ReportName As String = "Addendum Pictures"

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Not (Me.Components Is Nothing) Then
                Me.Components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private WithEvents ThisPageHeader As DataDynamics.ActiveReports.PageHeader
        Private WithEvents ThisDetail As DataDynamics.ActiveReports.Detail
        Private WithEvents ThisPageFooter As DataDynamics.ActiveReports.PageFooter
        Private WithEvents FigureSetHeader As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents FigureSetFooter As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents tbFigureSet As DataDynamics.ActiveReports.TextBox
        Private WithEvents pbNarrativePicture As DataDynamics.ActiveReports.Picture
        Private WithEvents tbFigureSetDescription As DataDynamics.ActiveReports.TextBox
        Private WithEvents tbCaption As DataDynamics.ActiveReports.TextBox
        Private WithEvents ThisDetail_RecordIndex As DataDynamics.ActiveReports.Label
        Private WithEvents NoDataHeader As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents NoDataFooter As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents tbNoData As DataDynamics.ActiveReports.TextBox
        Private WithEvents ReportTitleHeader As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents ReportTitleFooter As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents tbReportTitle As DataDynamics.ActiveReports.TextBox

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NarrativePicturesReport))
            Me.ThisPageHeader = New DataDynamics.ActiveReports.PageHeader
            Me.ThisDetail = New DataDynamics.ActiveReports.Detail
            Me.pbNarrativePicture = New DataDynamics.ActiveReports.Picture
            Me.tbCaption = New DataDynamics.ActiveReports.TextBox
            Me.ThisDetail_RecordIndex = New DataDynamics.ActiveReports.Label
            Me.ThisPageFooter = New DataDynamics.ActiveReports.PageFooter
            Me.FigureSetHeader = New DataDynamics.ActiveReports.GroupHeader
            Me.tbFigureSet = New DataDynamics.ActiveReports.TextBox
            Me.tbFigureSetDescription = New DataDynamics.ActiveReports.TextBox
            Me.FigureSetFooter = New DataDynamics.ActiveReports.GroupFooter
            Me.NoDataHeader = New DataDynamics.ActiveReports.GroupHeader
            Me.tbNoData = New DataDynamics.ActiveReports.TextBox
            Me.NoDataFooter = New DataDynamics.ActiveReports.GroupFooter
            Me.ReportTitleHeader = New DataDynamics.ActiveReports.GroupHeader
            Me.tbReportTitle = New DataDynamics.ActiveReports.TextBox
            Me.ReportTitleFooter = New DataDynamics.ActiveReports.GroupFooter
            CType(Me.tbCaption, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.ThisDetail_RecordIndex, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbFigureSet, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbFigureSetDescription, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'ThisPageHeader
            '
            Me.ThisPageHeader.Height = 0.5!
            Me.ThisPageHeader.Name = "ThisPageHeader"
            '
            'ThisDetail
            '
            Me.ThisDetail.CanShrink = True
            Me.ThisDetail.ColumnCount = 3
            Me.ThisDetail.ColumnDirection = DataDynamics.ActiveReports.ColumnDirection.AcrossDown
            Me.ThisDetail.ColumnSpacing = 0.15!
            Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.pbNarrativePicture, Me.tbCaption, Me.ThisDetail_RecordIndex})
            Me.ThisDetail.Height = 2.666667!
            Me.ThisDetail.KeepTogether = True
            Me.ThisDetail.Name = "ThisDetail"
            '
            'pbNarrativePicture
            '
            Me.pbNarrativePicture.Image = Nothing
            Me.pbNarrativePicture.LineColor = System.Drawing.Color.Silver
            Me.pbNarrativePicture.LineStyle = DataDynamics.ActiveReports.LineStyle.Solid
            Me.pbNarrativePicture.LineWeight = 1.0!
            Me.pbNarrativePicture.Location = CType(resources.GetObject("pbNarrativePicture.Location"), System.Drawing.PointF)
            Me.pbNarrativePicture.Name = "pbNarrativePicture"
            Me.pbNarrativePicture.Size = CType(resources.GetObject("pbNarrativePicture.Size"), System.Drawing.SizeF)
            Me.pbNarrativePicture.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            '
            'tbCaption
            '
            Me.tbCaption.CanShrink = True
            Me.tbCaption.DistinctField = Nothing
            Me.tbCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbCaption.Location = CType(resources.GetObject("tbCaption.Location"), System.Drawing.PointF)
            Me.tbCaption.Name = "tbCaption"
            Me.tbCaption.OutputFormat = Nothing
            Me.tbCaption.Size = CType(resources.GetObject("tbCaption.Size"), System.Drawing.SizeF)
            Me.tbCaption.Text = "[tbCaption]"
            '
            'ThisDetail_RecordIndex
            '
            Me.ThisDetail_RecordIndex.DataField = "RecordIndex"
            Me.ThisDetail_RecordIndex.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.ThisDetail_RecordIndex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
            Me.ThisDetail_RecordIndex.HyperLink = Nothing
            Me.ThisDetail_RecordIndex.Location = CType(resources.GetObject("ThisDetail_RecordIndex.Location"), System.Drawing.PointF)
            Me.ThisDetail_RecordIndex.Name = "ThisDetail_RecordIndex"
            Me.ThisDetail_RecordIndex.Size = CType(resources.GetObject("ThisDetail_RecordIndex.Size"), System.Drawing.SizeF)
            Me.ThisDetail_RecordIndex.Text = "[ThisDetail_RecordIndex]"
            Me.ThisDetail_RecordIndex.Visible = False
            '
            'ThisPageFooter
            '
            Me.ThisPageFooter.Height = 0.5!
            Me.ThisPageFooter.Name = "ThisPageFooter"
            '
            'FigureSetHeader
            '
            Me.FigureSetHeader.CanShrink = True
            Me.FigureSetHeader.ColumnLayout = False
            Me.FigureSetHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbFigureSet, Me.tbFigureSetDescription})
            Me.FigureSetHeader.DataField = "NarrativeLineNumber"
            Me.FigureSetHeader.GroupKeepTogether = DataDynamics.ActiveReports.GroupKeepTogether.All
            Me.FigureSetHeader.Height = 0.84375!
            Me.FigureSetHeader.KeepTogether = True
            Me.FigureSetHeader.Name = "FigureSetHeader"
            '
            'tbFigureSet
            '
            Me.tbFigureSet.CanShrink = True
            Me.tbFigureSet.DataField = "FigureSetID"
            Me.tbFigureSet.DistinctField = Nothing
            Me.tbFigureSet.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbFigureSet.Location = CType(resources.GetObject("tbFigureSet.Location"), System.Drawing.PointF)
            Me.tbFigureSet.Name = "tbFigureSet"
            Me.tbFigureSet.OutputFormat = Nothing
            Me.tbFigureSet.Size = CType(resources.GetObject("tbFigureSet.Size"), System.Drawing.SizeF)
            Me.tbFigureSet.Text = "[tbFigureSet]"
            '
            'tbFigureSetDescription
            '
            Me.tbFigureSetDescription.CanShrink = True
            Me.tbFigureSetDescription.DataField = "FigureSetDescription"
            Me.tbFigureSetDescription.DistinctField = Nothing
            Me.tbFigureSetDescription.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbFigureSetDescription.Location = CType(resources.GetObject("tbFigureSetDescription.Location"), System.Drawing.PointF)
            Me.tbFigureSetDescription.Name = "tbFigureSetDescription"
            Me.tbFigureSetDescription.OutputFormat = Nothing
            Me.tbFigureSetDescription.Size = CType(resources.GetObject("tbFigureSetDescription.Size"), System.Drawing.SizeF)
            Me.tbFigureSetDescription.Text = "[FigureSetDescription]"
            '
            'FigureSetFooter
            '
            Me.FigureSetFooter.Height = 0.125!
            Me.FigureSetFooter.KeepTogether = True
            Me.FigureSetFooter.Name = "FigureSetFooter"
            '
            'NoDataHeader
            '
            Me.NoDataHeader.CanShrink = True
            Me.NoDataHeader.ColumnLayout = False
            Me.NoDataHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbNoData})
            Me.NoDataHeader.Height = 1.166667!
            Me.NoDataHeader.Name = "NoDataHeader"
            Me.NoDataHeader.Visible = False
            '
            'tbNoData
            '
            Me.tbNoData.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbNoData.CanGrow = False
            Me.tbNoData.DistinctField = Nothing
            Me.tbNoData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.tbNoData.ForeColor = System.Drawing.Color.Maroon
            Me.tbNoData.Location = CType(resources.GetObject("tbNoData.Location"), System.Drawing.PointF)
            Me.tbNoData.Name = "tbNoData"
            Me.tbNoData.OutputFormat = "#,##0.00"
            Me.tbNoData.Size = CType(resources.GetObject("tbNoData.Size"), System.Drawing.SizeF)
            Me.tbNoData.Text = "This report contains no pictures"
            Me.tbNoData.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Bottom
            '
            'NoDataFooter
            '
            Me.NoDataFooter.Height = 0.0!
            Me.NoDataFooter.Name = "NoDataFooter"
            Me.NoDataFooter.Visible = False
            '
            'ReportTitleHeader
            '
            Me.ReportTitleHeader.CanShrink = True
            Me.ReportTitleHeader.ColumnLayout = False
            Me.ReportTitleHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbReportTitle})
            Me.ReportTitleHeader.Height = 0.6770833!
            Me.ReportTitleHeader.Name = "ReportTitleHeader"
            '
            'tbReportTitle
            '
            Me.tbReportTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
            Me.tbReportTitle.CanShrink = True
            Me.tbReportTitle.DistinctField = Nothing
            Me.tbReportTitle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
            Me.tbReportTitle.ForeColor = System.Drawing.Color.DarkBlue
            Me.tbReportTitle.Location = CType(resources.GetObject("tbReportTitle.Location"), System.Drawing.PointF)
            Me.tbReportTitle.Name = "tbReportTitle"
            Me.tbReportTitle.OutputFormat = Nothing
            Me.tbReportTitle.Size = CType(resources.GetObject("tbReportTitle.Size"), System.Drawing.SizeF)
            Me.tbReportTitle.Text = "Addendum Pictures"
            '
            'ReportTitleFooter
            '
            Me.ReportTitleFooter.Height = 0.0!
            Me.ReportTitleFooter.Name = "ReportTitleFooter"
            Me.ReportTitleFooter.Visible = False
            '
            'NarrativePicturesReport
            '
            Me.PageSettings.Margins.Bottom = 0.0!
            Me.PageSettings.Margins.Top = 0.0!
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.PrintWidth = 6.333333!
            Me.Sections.Add(Me.ThisPageHeader)
            Me.Sections.Add(Me.ReportTitleHeader)
            Me.Sections.Add(Me.NoDataHeader)
            Me.Sections.Add(Me.FigureSetHeader)
            Me.Sections.Add(Me.ThisDetail)
            Me.Sections.Add(Me.FigureSetFooter)
            Me.Sections.Add(Me.NoDataFooter)
            Me.Sections.Add(Me.ReportTitleFooter)
            Me.Sections.Add(Me.ThisPageFooter)
            CType(Me.tbCaption, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.ThisDetail_RecordIndex, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbFigureSet, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbFigureSetDescription, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbNoData, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbReportTitle, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub

        Public Sub New(ByVal PrintOptions As Objects.PrintOptions, ByVal ReportType As ReportTypeEnum)
            ' Passes Nothing for both overlays, so no common header or footer is supplied.
            Me.New(PrintOptions, Nothing, Nothing, ReportType)
        End Sub
        Public Sub New(ByVal PrintOptions As Objects.PrintOptions, ByVal CommonHeader As Overlays.CommonHeader, ByVal CommonFooter As Overlays.CommonFooter, ByVal ReportType As ReportTypeEnum)
            MyBase.New(String.Empty, CommonHeader, CommonFooter)
            InitializeComponent()
            Me.PrintOptions = PrintOptions
            Me.ReportType = ReportType
        End Sub

        Public Property PicturesPerRow() As Int32
            Get
                Return DetailSection.ColumnCount
            End Get
            Set(ByVal value As Int32)
                DetailSection.ColumnCount = value
            End Set
        End Property
        Public Property PictureSpacing() As Single
            Get
                Return DetailSection.ColumnSpacing
            End Get
            Set(ByVal value As Single)
                DetailSection.ColumnSpacing = value
            End Set
        End Property

        ''' <summary>
        ''' Layout is fixed here, once, before any records are fetched, so changes to ShowCaptions
        ''' or ReportType after this point have no effect.
        ''' </summary>
        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs)
            MyBase.OnReportStart(sender, e)
            Status.Set("Assembling Report...", "Creating Pictures...")
            Me.ReportTitleHeader.Visible = (ReportType = ReportTypeEnum.Addendum)

            SpanControls(Me.tbReportTitle, Me.tbNoData, Me.tbFigureSet, Me.tbFigureSetDescription)
            SpanControls(ColumnWidth, Me.pbNarrativePicture, Me.tbCaption)
            ' Making the height equal the width keeps the picture box square, for example 2.0 by
            ' 2.0. SizeMode Zoom then fits each image inside that square.
            With Me.pbNarrativePicture
                .Height = .Width
            End With
            ' With captions on, the caption is stacked below the picture. With captions off, only
            ' the picture is stacked and the caption is hidden, so the detail band takes no
            ' caption space.
            If ShowCaptions Then
                Me.tbCaption.Visible = True
                StackControls(StackInfo(Me.pbNarrativePicture, 0.1), StackInfo(Me.tbCaption, 0.02))
            Else
                StackControls(StackInfo(Me.pbNarrativePicture, 0.1))
                Me.tbCaption.Visible = False
            End If

            ' This runs after stacking so that the detail height follows the resized controls.
            Me.ThisDetail.SizeToFit(True)

            Dim visible As Boolean = (ReportType = ReportTypeEnum.Addendum)
            Me.FigureSetHeader.Visible = visible
            Me.FigureSetFooter.Visible = visible

        End Sub

        Private Sub AddendumPicturesReport_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
            ' This is an unbound field; its value is produced per row in FetchData.
            Fields.Add("FigureSetDescription")
        End Sub

        Private Sub AddendumPicturesReport_FetchData(ByVal sender As Object, ByVal e As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData
            ' At EOF there is no current row, so its fields are not read.
            If e.EOF Then Return
            ' For example, a NarrativeLineNumber of 4 and a summary of "Roof" give "Ref: 4 -
            ' Roof".
            Fields("FigureSetDescription").Value = String.Format("Ref: {0} - {1}", Fields("NarrativeLineNumber").Value, Fields("NarrativeSummary").Value)
        End Sub

        Private Sub FigureSetHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles FigureSetHeader.Format
            If NoDataEventFired Then Return
            With Me.tbFigureSet
                ' The bound FigureSetID text is prefixed, so 3 becomes "Figure Set 3" and is
                ' bookmarked as "Addendum Pictures\Figure Set 3".
                .Text = "Figure Set " & .Text
                Me.FigureSetHeader.AddBookmark(String.Format("{0}\{1}", Me.ReportName, .Text))
            End With
            Status.Set("Assembling Report...", String.Format("Creating Pictures...{0}{1}", vbCrLf, Me.tbFigureSet.Text))
        End Sub

        Private Sub ThisDetail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThisDetail.Format
            If NoDataEventFired Then Return
            ' The hidden label holds the record index, which selects the typed row from
            ' DataSource.
            Dim NarrativePictureRow As NarrativePicturesRow = Me.DataSource(Me.ThisDetail_RecordIndex.Value)
            ' The picture file is opened for every detail record, so a missing file raises an
            ' error at this point.
            Dim I As Image = Image.FromFile(NarrativePictureRow.FileName)
            Me.ImagesCollection.Add(I)
            Me.pbNarrativePicture.Image = I
            Me.tbCaption.Text = _
                String.Format("Figure {0}{1} - {2}", _
                              NarrativePictureRow.FigureSetID, _
                              Chr(64 + NarrativePictureRow.FigureID), _
                              NarrativePictureRow.Caption)
        End Sub

        Private Sub NarrativePicturesReport_NoData(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NoData
            ' With no data, the group and detail bands are hidden, and the message band is shown
            ' only in Addendum mode.
            Me.FigureSetHeader.Visible = False
            Me.ThisDetail.Visible = False
            If ReportType = ReportTypeEnum.Addendum Then
                Me.NoDataHeader.Visible = True
            End If
        End Sub

        Protected Overrides Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs)
            If ReportType = ReportTypeEnum.Addendum Then
                ' This indexes Pages(0), so at least one page must exist when the report ends.
                Me.Document.Pages(0).AddBookmark(Me.ReportName)
            End If
            MyBase.OnReportEnd(sender, e)
        End Sub

    End Class
End Namespace
