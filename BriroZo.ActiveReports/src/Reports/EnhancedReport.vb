' Extends the ActiveReports report class with layout helpers, page-geometry properties, overlay
' handling and bookmark post-processing. The constructor stores optional header and footer
' overlays. At report start the design-time page header and footer heights are captured. Each page
' start resizes those sections to the height the chosen overlay requires. At report end every
' rendered page gets its overlays applied, a default bookmark is added and bookmark offsets are
' adjusted. The layout helpers position controls either against one detail column's width or the
' full designer width, and ControlSorter decides which applies to each control.
Imports System.ComponentModel
Imports System.Drawing
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports BriroZo.ActiveReports.Exceptions

Namespace Reports

	Public Class EnhancedReport
		Inherits DataDynamics.ActiveReports.ActiveReport3


#Region "Enums"
		''' <summary>
		''' Left, Center and Right make the anchor X given to AlignControls the control's left edge,
		''' midpoint or right edge.
		''' </summary>
		Public Enum HorizontalAlignment
			[Left] = -1
			Center = 0
			Right = 1
		End Enum
		Public Enum TestCondition
			[Is] = -1
			[IsNot] = 0
		End Enum
#End Region

#Region "Nested type: ControlSorter"
		''' <summary>
		''' Splits controls by the width they should fill, based on the section that owns each one.
		''' Detail controls always count as column-sized. Group header and footer controls count as
		''' column-sized only when that section's ColumnLayout is set. Controls in any other section
		''' count as full-width.
		''' </summary>
		Private Class ControlSorter
			Public ReadOnly ColSizedControls() As DataDynamics.ActiveReports.ARControl
			Public ReadOnly FullSizedControls() As DataDynamics.ActiveReports.ARControl

			Public Sub New(ByVal ParamArray Controls() As DataDynamics.ActiveReports.ARControl)
				Dim _ColSizedControls As New List(Of DataDynamics.ActiveReports.ARControl)
				Dim _FullSizedControls As New List(Of DataDynamics.ActiveReports.ARControl)
				For Each C As DataDynamics.ActiveReports.ARControl In Controls
					Select Case True
						Case TypeOf C.Parent Is DataDynamics.ActiveReports.GroupHeader
							If CType(C.Parent, DataDynamics.ActiveReports.GroupHeader).ColumnLayout Then
								_ColSizedControls.Add(C)
							Else
								_FullSizedControls.Add(C)
							End If
						Case TypeOf C.Parent Is DataDynamics.ActiveReports.GroupFooter
							If CType(C.Parent, DataDynamics.ActiveReports.GroupFooter).ColumnLayout Then
								_ColSizedControls.Add(C)
							Else
								_FullSizedControls.Add(C)
							End If
						Case TypeOf C.Parent Is DataDynamics.ActiveReports.Detail
							_ColSizedControls.Add(C)
						Case Else
							_FullSizedControls.Add(C)
					End Select
					' Both arrays are rebuilt from the lists on each pass, so after the loop they
					' hold every control sorted so far.
					ColSizedControls = _ColSizedControls.ToArray()
					FullSizedControls = _FullSizedControls.ToArray()
				Next
			End Sub
		End Class
#End Region

#Region "StatusChanged handling"

		Public Event StatusChanged(ByVal sender As Object, ByVal e As StatusChangedEventArgs)

		''' <summary>
		''' Cancel is the only writable member, so a handler can set it and a caller that keeps the
		''' args object can read it afterwards.
		''' </summary>
		Public Class StatusChangedEventArgs
			Inherits EventArgs
			Public ReadOnly Message As String
			Public ReadOnly Caption As String
			Public ReadOnly PercentComplete As Nullable(Of Single)
			Public Cancel As Boolean

			Public Sub New(ByVal Message As String, ByVal Caption As String, ByVal PercentComplete As Nullable(Of Single))
				Me.Message = Message
				Me.Caption = Caption
				Me.PercentComplete = PercentComplete
				Cancel = False
			End Sub
		End Class

		''' <summary>
		''' The shorter overloads fill the missing caption and percentage with Nothing before
		''' raising the event.
		''' </summary>
		Protected Overridable Overloads Sub OnStatusChanged(ByVal Message As String)
			Dim e As New StatusChangedEventArgs(Message, Nothing, Nothing)
			RaiseEvent StatusChanged(Me, e)
		End Sub

		Protected Overridable Overloads Sub OnStatusChanged(ByVal Message As String, ByVal Caption As String)
			Dim e As New StatusChangedEventArgs(Message, Caption, Nothing)
			RaiseEvent StatusChanged(Me, e)
		End Sub

		Protected Overridable Overloads Sub OnStatusChanged(ByVal Message As String, ByVal Caption As String, ByVal PercentComplete As Nullable(Of Single))
			Dim e As New StatusChangedEventArgs(Message, Caption, PercentComplete)
			RaiseEvent StatusChanged(Me, e)
		End Sub

		''' <summary>
		''' Raises a caller-built args object, so the caller can inspect Cancel after the handlers
		''' have run.
		''' </summary>
		Protected Overridable Overloads Sub OnStatusChanged(ByVal e As StatusChangedEventArgs)
			RaiseEvent StatusChanged(Me, e)
		End Sub

#End Region

		''' <summary>
		''' Each shorter constructor passes Nothing for the values it lacks, so all construction
		''' runs through the five-argument form.
		''' </summary>
		Public Sub New()
			Me.New(CStr(Nothing), CType(Nothing, OverlayReport), CType(Nothing, OverlayReport), CType(Nothing, OverlayReport), CType(Nothing, OverlayReport))
		End Sub

		Public Sub New(ByVal Name As String)
			Me.New(Name, CType(Nothing, OverlayReport), CType(Nothing, OverlayReport), CType(Nothing, OverlayReport), CType(Nothing, OverlayReport))
		End Sub

		Public Sub New(ByVal Name As String, _
		  ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport)
			Me.New(Name, HeaderOverlay, FooterOverlay, Nothing, Nothing)
		End Sub

		Public Sub New(ByVal Name As String, _
		  ByVal HeaderOverlay As OverlayReport, ByVal FooterOverlay As OverlayReport, _
		  ByVal FirstPageHeaderOverlay As OverlayReport, ByVal FirstPageFooterOverlay As OverlayReport)
			' A Nothing name falls back to the runtime type name, so a subclass is named after its
			' own class.
			If Name IsNot Nothing Then
				Me.Name = Name
			Else
				Me.Name = Me.GetType.Name
			End If
			' Replaces the library's default margins before any geometry is read. ClientWidth,
			' ClientHeight and GetRectOnPage all subtract or add these margins.
			PageSettings.Margins = New Margins(1, 0, 1, 0)
			Me.FirstPageHeaderOverlay = FirstPageHeaderOverlay
			Me.HeaderOverlay = HeaderOverlay
			Me.FirstPageFooterOverlay = FirstPageFooterOverlay
			Me.FooterOverlay = FooterOverlay
		End Sub

#Region "Sections"

		''' <summary>
		''' When set, OnReportEnd bookmarks the first page with DefaultBookmarkName.
		''' </summary>
		<DefaultValue(True)> Public Property AddDefaultBookmark() As Boolean = True
		''' <summary>The designer pattern's container, disposed by the reports' Dispose.</summary>
		Protected components As System.ComponentModel.IContainer
		''' <summary>Images a report loads while it runs; the caller disposes them after the report.</summary>
		Public ReadOnly ImagesCollection As New List(Of Image)
		''' <summary>
		''' The four overlays are chosen per page by the same rule in both PageStart and
		''' OnReportEnd: page 1 uses the first-page overlay if one is set, otherwise the regular
		''' one.
		''' </summary>
		Public HeaderOverlay As OverlayReport
		Public FirstPageHeaderOverlay As OverlayReport
		Public FooterOverlay As OverlayReport
		Public FirstPageFooterOverlay As OverlayReport

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property ReportHeaderSection() As DataDynamics.ActiveReports.ReportHeader
			Get
				' VB Static locals in an instance getter live per instance, so the section is
				' looked up once per report. A Nothing result is cached too, because GotSection is
				' set before the lookup.
				Static GotSection As Boolean = False
				Static _ReportHeaderSection As DataDynamics.ActiveReports.ReportHeader
				If Not GotSection Then
					GotSection = True
					_ReportHeaderSection = FindSection(SectionType.ReportHeader)
				End If
				Return _ReportHeaderSection
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property ReportFooterSection() As DataDynamics.ActiveReports.ReportFooter
			Get
				Static GotSection As Boolean = False
				Static _ReportFooterSection As DataDynamics.ActiveReports.ReportFooter
				If Not GotSection Then
					GotSection = True
					_ReportFooterSection = FindSection(SectionType.ReportFooter)
				End If
				Return _ReportFooterSection
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property PageHeaderSection() As DataDynamics.ActiveReports.PageHeader
			Get
				Static GotSection As Boolean = False
				Static _PageHeaderSection As DataDynamics.ActiveReports.PageHeader
				If Not GotSection Then
					GotSection = True
					_PageHeaderSection = FindSection(SectionType.PageHeader)
				End If
				Return _PageHeaderSection
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property PageFooterSection() As DataDynamics.ActiveReports.PageFooter
			Get
				Static GotSection As Boolean = False
				Static _PageFooterSection As DataDynamics.ActiveReports.PageFooter
				If Not GotSection Then
					GotSection = True
					_PageFooterSection = FindSection(SectionType.PageFooter)
				End If
				Return _PageFooterSection
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property DetailSection() As DataDynamics.ActiveReports.Detail
			Get
				Static GotSection As Boolean = False
				Static _DetailSection As DataDynamics.ActiveReports.Detail
				If Not GotSection Then
					GotSection = True
					_DetailSection = FindSection(SectionType.Detail)
				End If
				Return _DetailSection
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property DetailHorzCenter() As Single
			Get
				' Half of one detail column's width, which is the horizontal centre inside a
				' column.
				Return DetailWidth / 2
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property DetailWidth() As Single
			Get
				With DetailSection
					' Gives the width of one column after the gaps between columns are removed.
					' For example, a designer width of 7.5 with 3 columns spaced 0.25 apart gives
					' (7.5 - 2 * 0.25) / 3 = 2.333. With a single column it equals DesignerWidth.
					Return (DesignerWidth - ((.ColumnCount - 1) * .ColumnSpacing)) / .ColumnCount
				End With
			End Get
		End Property

		''' <summary>The width of one detail column, the same as DetailWidth.</summary>
		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property ColumnWidth() As Single
			Get
				Return DetailWidth
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property ClientWidth() As Single
			Get
				With PageSettings
					' In landscape the paper's height becomes the printable width. For example,
					' 8.5 by 11 paper in landscape with left and right margins of 1 and 0 gives 11
					' - 1 - 0 = 10.
					Return IIf(ActualPageOrientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait, .PaperWidth, .PaperHeight) _
					  - .Margins.Left - .Margins.Right
				End With
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property ClientHeight() As Single
			Get
				With PageSettings
					' Mirrors ClientWidth: in landscape the paper's width becomes the printable
					' height before the top and bottom margins are taken off.
					Return IIf(ActualPageOrientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait, .PaperHeight, .PaperWidth) _
					  - .Margins.Top - .Margins.Bottom
				End With
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property ClientSize() As SizeF
			Get
				Return New SizeF(ClientWidth, ClientHeight)
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property ClientCenter() As PointF
			Get
				' The centre is measured inside the margins, relative to the printable area's
				' top-left corner, not the paper's.
				Return New PointF(ClientWidth / 2, ClientHeight / 2)
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public Property DesignerWidth() As Single
			Get
				' An alias for the library's PrintWidth, which OnReportStart overwrites with
				' ClientWidth when AutoSizeDesignerWidth is on.
				Return PrintWidth
			End Get
			Set(ByVal value As Single)
				PrintWidth = value
			End Set
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property DesignerHorzCenter() As Single
			Get
				Return PrintWidth / 2
			End Get
		End Property


		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public Property PaperWidth() As Single
			Get
				Return PageSettings.PaperWidth
			End Get
			Set(ByVal value As Single)
				PageSettings.PaperWidth = value
			End Set
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public Property PaperHeight() As Single
			Get
				Return PageSettings.PaperHeight
			End Get
			Set(ByVal value As Single)
				PageSettings.PaperHeight = value
			End Set
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property PaperSize() As SizeF
			Get
				Return New SizeF(PaperWidth, PaperHeight)
			End Get
		End Property

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property PaperCenter() As PointF
			Get
				With PageSettings
					' Uses raw paper dimensions without checking orientation or margins, unlike
					' ClientCenter.
					Return New PointF(.PaperWidth / 2, .PaperHeight / 2)
				End With
			End Get
		End Property

		''' <summary>
		''' OnReportStart reads this through its backing field and widens the designer to the
		''' printable width when it is True.
		''' </summary>
		<DefaultValue(True)> Public Property AutoSizeDesignerWidth() As Boolean = True

#End Region

#Region "Other properties"

		<Browsable(False)> _
		<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
		<EditorBrowsable(EditorBrowsableState.Always)> _
		Public ReadOnly Property ActualPageOrientation() As DataDynamics.ActiveReports.Document.PageOrientation
			Get
				With PageSettings
					' The Default orientation is treated as Portrait, so the width and height
					' formulas always see a concrete orientation.
					If .Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Default Then
						Return DataDynamics.ActiveReports.Document.PageOrientation.Portrait
					Else
						Return .Orientation
					End If
				End With
			End Get
		End Property

		'The property should never be seen as Nothing or empty, as that would
		'prevent the default report name from being used.  By default, Nothing is ok.
		Private _DefaultBookmarkName As String = Nothing
		Public Property DefaultBookmarkName() As String
			Get
				' When no override is stored, the report's Name is returned instead.
				Return IIf(_DefaultBookmarkName Is Nothing, Name, _DefaultBookmarkName)
			End Get
			Set(ByVal value As String)
				If value IsNot Nothing Then
					' Whitespace-only input such as "   " becomes Nothing, so the getter falls
					' back to Name.
					value = value.Trim()
					If value.Length = 0 Then
						value = Nothing
					End If
				End If
				_DefaultBookmarkName = value
			End Set
		End Property

		''' <summary>
		''' An alias that reads and writes through DefaultBookmarkName, so the same trimming and
		''' fallback apply.
		''' </summary>
		Public Property DefaultBookmark() As String
			Get
				Return DefaultBookmarkName
			End Get
			Set(ByVal value As String)
				DefaultBookmarkName = value
			End Set
		End Property

		<DefaultValue(DefaultOffsetBookmarksBy)> _
		Public Property OffsetBookmarksBy() As Single
			Get
				Return _OffsetBookmarksBy
			End Get
			Set(ByVal value As Single)
				' Accepts only the value 1, which means ignore offsets, or zero and below.
				' Anything else throws at assignment time, not when the report ends.
				If value = IGNOREOFFSETS OrElse value <= 0 Then
					_OffsetBookmarksBy = value
				Else
					Throw New Exception("'OffsetBookmarksBy' must be 1, 0 (Zero) or negative")
				End If
			End Set
		End Property
		Private Const DefaultOffsetBookmarksBy As Single = 1
		Private Const IGNOREOFFSETS As Integer = 1
		Private _OffsetBookmarksBy As Single = DefaultOffsetBookmarksBy
#End Region

#Region "Methods"

		''' <summary>
		''' Starts stacking at the first control's current Top, or at 0 when no controls are given.
		''' Controls are stacked with no padding and no spacer.
		''' </summary>
		Public Function StackControls(ByVal ParamArray Controls() As ARControl) As Single
			Dim StartY As Single = 0
			If Controls.Length > 0 Then
				StartY = Controls(0).Top
			End If
			Return StackControls(StartY, Controls)
		End Function

		''' <summary>
		''' Wraps each control in a StackInfo with zero padding and turns the trailing spacer off.
		''' </summary>
		Public Function StackControls(ByVal StartY As Single, ByVal ParamArray Controls() As ARControl) As Single
			Dim InfoList As New List(Of StackInfo)
			For Each C As ARControl In Controls
				InfoList.Add(New StackInfo(C, 0, 0))
			Next
			Return StackControls(StartY, False, InfoList.ToArray)
		End Function

		''' <summary>
		''' StackInfo overloads enable the trailing spacer by default. This one starts at Y = 0.
		''' </summary>
		Public Function StackControls(ByVal ParamArray StackInfoSet() As StackInfo) As Single
			Return StackControls(0, True, StackInfoSet)
		End Function

		Public Function StackControls(ByVal StartY As Single, _
		  ByVal ParamArray StackInfoSet() As StackInfo) As Single
			Return StackControls(StartY, True, StackInfoSet)
		End Function

		''' <summary>
		''' Places visible controls top to bottom and returns the Y just below the last one's
		''' trailing padding. Hidden controls are skipped and do not move Y. For example, starting
		''' at 0, a control of height 0.5 with padding 0.1 before and 0.2 after gets Top 0.1 and
		''' leaves Y at 0.8. The next control, 0.3 high with no padding, gets Top 0.8 and Y becomes
		''' 1.1.
		''' </summary>
		Public Function StackControls(ByVal StartY As Single, _
		  ByVal AutoAddSpacer As Boolean, ByVal ParamArray StackInfoSet() As StackInfo) As Single
			Dim Y As Single = StartY
			Dim LastInfo As StackInfo = Nothing
			For Each SI As StackInfo In StackInfoSet
				With SI
					If .Control.Visible Then
						.Control.Top = Y + .PaddingBefore
						Y = .Control.Top + .Control.Height + .PaddingAfter
						LastInfo = SI
					End If
				End With
			Next
			' The spacer is added only for the last visible control and only when its trailing
			' padding is positive.
			If AutoAddSpacer AndAlso LastInfo IsNot Nothing AndAlso LastInfo.PaddingAfter > 0 Then
				' The spacer is placed in the section that owns the last control.
				Dim SpacerSection As Section = CType(LastInfo.Control.Parent, Section)
				Dim Spacer As New Shape
				Spacer.Name = LastInfo.Control.Name & "_FauxSpacer"
				With Spacer
					' The spacer is invisible when printed but has real bounds covering the
					' trailing padding. Its name takes the last control's name plus a suffix.
					.LineColor = Color.Transparent
					.BackColor = Color.Transparent
					.Visible = True
					.Left = 0
					.Top = LastInfo.Control.Top + LastInfo.Control.Height
					.Width = 1
					.Height = LastInfo.PaddingAfter
				End With
				SpacerSection.Controls.Add(Spacer)
			End If
			Return Y
		End Function


		''' <summary>
		''' Converts a control's section-relative bounds to page coordinates. Only visible report
		''' header, page header and page footer sections are supported. Any other section type
		''' throws InvalidOperationException.
		''' </summary>
		Public Function GetRectOnPage(ByVal C As ARControl) As RectangleF
			Dim S As Section = CType(C.Parent, Section)
			Dim Pos As RectangleF = C.GetBounds()
			' A hidden section has no place on the page, so its controls cannot be located.
			If Not S.Visible Then
				Throw New SectionHiddenException(S)
			End If

			Select Case True
				Case S.Type = SectionType.ReportHeader
					With PageSettings.Margins
						' The report header sits directly inside the top-left margin.
						Pos.Offset(.Left, .Top)
					End With
				Case S.Type = SectionType.PageHeader
					With PageSettings.Margins
						Pos.Offset(.Left, .Top)
					End With
					' A visible report header pushes the page header down by its height. For
					' example, with margins of 1, a report header 2 high and a control at (0.5,
					' 0.2), the result is (1.5, 3.2).
					If ReportHeaderSection IsNot Nothing AndAlso ReportHeaderSection.Visible Then
						Pos.Offset(0, ReportHeaderSection.Height)
					End If
				Case S.Type = SectionType.PageFooter
					With PageSettings
						' The footer is measured up from the bottom of the printable area, whose height
						' (ClientHeight) follows the orientation. Page height 11, margins 0 and footer 0.75
						' put the section top at 10.25.
						Pos.Offset(.Margins.Left, .Margins.Top + ClientHeight - PageFooterSection.Height)
					End With
				Case Else
					Throw New InvalidOperationException(String.Format("Not supported for controls in a {0} section", S.GetType.Name))
			End Select

			Return Pos
		End Function

		''' <summary>
		''' A linear scan that returns the first section of the requested type, or Nothing if the
		''' report has none.
		''' </summary>
		Public Function FindSection(ByVal SectionType As SectionType) As Section
			For Each S As Section In MyBase.Sections
				If S.Type = SectionType Then
					Return S
				End If
			Next
			Return Nothing
		End Function


		''' <summary>
		''' Adds up the heights of the visible sections only. For example, visible sections of 0.5
		''' and 1.0 plus a hidden one of 2.0 sum to 1.5.
		''' </summary>
		Protected Function GetCombinedSectionHeights( _
		  ByVal ParamArray Sections() As Section) As Single
			Dim Height As Single = 0
			For Each S As Section In Sections
				If S.Visible Then
					Height += S.Height
				End If
			Next
			Return Height
		End Function

		''' <summary>
		''' Widens each control to fill its span starting at Left = 0. Column-sized controls get
		''' DetailWidth and the rest get DesignerWidth.
		''' </summary>
		Public Sub SpanControls(ByVal ParamArray Controls() As ARControl)
			Dim ControlSorter As New EnhancedReport.ControlSorter(Controls)
			SpanControls(Me.DetailWidth, ControlSorter.ColSizedControls)
			SpanControls(Me.DesignerWidth, ControlSorter.FullSizedControls)
		End Sub

		Protected Sub SpanControls(ByVal Width As Single, _
		  ByVal ParamArray ControlsToSpan() As DataDynamics.ActiveReports.ARControl)
			For Each C As DataDynamics.ActiveReports.ARControl In ControlsToSpan
				' Lines are spanned through their endpoints, X1 = 0 and X2 = Width, because their
				' extent is set by their coordinates rather than a Left/Width box.
				If TypeOf C Is DataDynamics.ActiveReports.Line Then
					With CType(C, DataDynamics.ActiveReports.Line)
						.X1 = 0
						.X2 = .X1 + Width
					End With
				Else
					With C
						.Left = 0
						.Width = Width
					End With
				End If
			Next
		End Sub

		''' <summary>
		''' Stretches each control's right edge to the width ControlSorter picks for it, keeping its
		''' Left.
		''' </summary>
		Public Sub ExtendControls(ByVal ParamArray Controls() As ARControl)
			Dim ControlSorter As New EnhancedReport.ControlSorter(Controls)
			ExtendControls(Me.DetailWidth, ControlSorter.ColSizedControls)
			ExtendControls(Me.DesignerWidth, ControlSorter.FullSizedControls)
		End Sub

		Public Sub ExtendControls(ByVal RightEdge As Single, _
		  ByVal ParamArray Controls() As ARControl)
			For Each C As ARControl In Controls
				With C
					' For example, a control at Left 1 extended to a right edge of 7.5 gets Width
					' 6.5.
					.Width = RightEdge - .Left
				End With
			Next
		End Sub

		Public Shared Sub AlignControls(ByVal X As Single, _
		  ByVal Alignment As HorizontalAlignment, _
		  ByVal ParamArray ControlsToAlign() As DataDynamics.ActiveReports.ARControl)
			For Each C As DataDynamics.ActiveReports.ARControl In ControlsToAlign
				With C
					' X is the anchor. For example, with X = 4 and a width of 2, Left alignment
					' gives Left 4, Center gives 3 and Right gives 2.
					Select Case Alignment
						Case HorizontalAlignment.Left
							.Left = X
						Case HorizontalAlignment.Center
							.Left = X - (.Width / 2)
						Case HorizontalAlignment.Right
							.Left = X - .Width
					End Select
				End With
			Next
		End Sub


		''' <summary>
		''' Bookmarks the page at offset 0.
		''' </summary>
		Protected Sub AddBookmarkIfNotBlank(ByVal BookmarkText As String, _
		 ByVal Page As DataDynamics.ActiveReports.Document.Page)
			AddBookmarkIfNotBlank(BookmarkText, Page, 0)
		End Sub

		Protected Sub AddBookmarkIfNotBlank(ByVal BookmarkText As String, _
		 ByVal Page As DataDynamics.ActiveReports.Document.Page, ByVal Offset As Single)
			'Add a bookmark just like Bookmark would, but only if text that
			'is non-blank is supplied.
			If BookmarkText Is Nothing Then
				Return
			Else
				BookmarkText = BookmarkText.Trim()
				' Text that is empty after trimming adds nothing. Otherwise the trimmed text is
				' used as the bookmark.
				If BookmarkText.Length > 0 Then
					Page.AddBookmark(BookmarkText, Offset)
				End If
			End If
		End Sub

		''' <summary>
		''' The section-level form of the check: a Nothing or blank name is skipped and a trimmed
		''' one is passed to the section.
		''' </summary>
		Protected Sub AddBookmarkIfNotBlank(ByVal Section As Section, ByVal BookmarkText As String)
			'Add a bookmark just like Bookmark would, but only if text that
			'is non-blank is supplied.
			If BookmarkText Is Nothing Then
				Return
			Else
				BookmarkText = BookmarkText.Trim()
				If BookmarkText.Length > 0 Then
					Section.AddBookmark(BookmarkText)
				End If
			End If
		End Sub


		Protected Sub AlignText(ByVal TB As DataDynamics.ActiveReports.TextBox, ByVal Alignment As TextAlignment)
			TB.Alignment = Alignment
		End Sub

		''' <summary>
		''' Alignment applies to selected text, so the whole text is selected, aligned and then
		''' deselected, leaving the caret at 0.
		''' </summary>
		Protected Sub AlignText(ByVal RTB As DataDynamics.ActiveReports.RichTextBox, ByVal Alignment As TextAlignment)
			With RTB
				'We can't call SelectAll() or otherwise modify the selection
				'until the report is running.
				.SelectionStart = 0
				.SelectionLength = .Text.Length

				'Only change selection alignment after making sure
				'there is a selection for the change to apply to.
				.SelectionAlignment = Alignment

				'Return the selection back to "empty" like it would be after a Ctrl-End
				.SelectionLength = 0
			End With
		End Sub

		''' <summary>
		''' Sets each TextBox or Label height to the height its trimmed text needs at the control's
		''' current width. Other control types are left unchanged. The 1x1 bitmap and its Graphics
		''' are Static locals, created once per report instance and reused on every call.
		''' </summary>
		Public Sub AutoAdjustControlHeight(ByVal ParamArray Controls() As DataDynamics.ActiveReports.ARControl)
			Static MeasureImage As New Bitmap(1, 1)
			Static MeasureGraphics As Graphics = Graphics.FromImage(MeasureImage)
			Dim f As Font
			Dim sf As New StringFormat
			Dim Text As String
			For Each C As DataDynamics.ActiveReports.ARControl In Controls
				' Wrapping is reset for each control, so a NoWrap flag from one control does not
				' carry over to the next.
				sf.FormatFlags = 0
				Select Case True
					Case TypeOf C Is DataDynamics.ActiveReports.TextBox
						With CType(C, DataDynamics.ActiveReports.TextBox)
							f = .Font
							Text = .Text.Trim()
							If Not .WordWrap Then
								sf.FormatFlags = StringFormatFlags.NoWrap
							End If
						End With
					Case TypeOf C Is DataDynamics.ActiveReports.Label
						With CType(C, DataDynamics.ActiveReports.Label)
							f = .Font
							Text = .Text.Trim()
							If Not .WordWrap Then
								sf.FormatFlags = StringFormatFlags.NoWrap
							End If
						End With
					Case Else
						Continue For
				End Select
				' Mono's MeasureString measures in pixels whatever the PageUnit, so inches are measured as pixels.
				MeasureGraphics.PageUnit = GraphicsUnit.Pixel
				' Width in inches is scaled by DpiX to get the layout width in pixels. The
				' measured pixel height is divided by DpiY to turn it back into inches.
				C.Height = MeasureGraphics.MeasureString(Text, f, CInt(CInt(C.Width) * MeasureGraphics.DpiX), sf).Height / MeasureGraphics.DpiY
			Next
		End Sub

		Public Sub Restart()
			' Fields are cleared before the base class restarts the report.
			Fields.Clear()
			MyBase.Restart()
		End Sub

		''' <summary>
		''' Runs before the first page starts, so the design-time header and footer heights are
		''' captured before PageStart overwrites them with overlay heights.
		''' </summary>
		Protected Overridable Sub OnReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
			'Capture default PageHeader and PageFooter section heights
			If PageHeaderSection IsNot Nothing Then
				DefaultPageHeaderHeight = PageHeaderSection.Height
			End If
			If PageFooterSection IsNot Nothing Then
				DefaultPageFooterHeight = PageFooterSection.Height
			End If

			If _AutoSizeDesignerWidth Then
				DesignerWidth = ClientWidth
			End If
		End Sub

		''' <summary>
		''' These are used as fallback heights until OnReportStart captures the real design-time
		''' values.
		''' </summary>
		Private DefaultPageHeaderHeight As Single = 0.75
		Private DefaultPageFooterHeight As Single = 0.75
		Private Sub EnhancedReport_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
			' Overlay reports skip this resizing. Only host reports reserve space for overlays.
			If Not (TypeOf Me Is OverlayReport OrElse Me.GetType().IsSubclassOf(GetType(OverlayReport))) Then
				If PageHeaderSection IsNot Nothing Then
					' For example, with only HeaderOverlay set, every page including page 1 uses
					' its RequiredHeight. With neither overlay set, the height reverts to the
					' captured design-time value on each page.
					If PageNumber = 1 AndAlso FirstPageHeaderOverlay IsNot Nothing Then
						PageHeaderSection.Height = FirstPageHeaderOverlay.RequiredHeight
					ElseIf HeaderOverlay IsNot Nothing Then
						PageHeaderSection.Height = HeaderOverlay.RequiredHeight
					Else
						PageHeaderSection.Height = DefaultPageHeaderHeight
					End If
				End If
				If PageFooterSection IsNot Nothing Then
					If PageNumber = 1 AndAlso FirstPageFooterOverlay IsNot Nothing Then
						PageFooterSection.Height = FirstPageFooterOverlay.RequiredHeight
					ElseIf FooterOverlay IsNot Nothing Then
						PageFooterSection.Height = FooterOverlay.RequiredHeight
					Else
						PageFooterSection.Height = DefaultPageFooterHeight
					End If
				End If
			End If
		End Sub

		Protected NbSp As String = Chr(160)
		Protected Dots As String = BriroZo.Utils.Text.RepeatStr(".", 256)
		Protected SpacedDots As String = BriroZo.Utils.Text.RepeatStr(NbSp & ".", 256)
		Protected NoDataEventFired As Boolean = False
		Private Sub EnhancedReport_NoData(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NoData
			' Records that the report ran with no data, for subclasses to check later.
			NoDataEventFired = True
		End Sub

		Protected Overridable Sub OnReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
			'Add filename for re-sorting of bookmarks
			If Name.Length = 0 Then
				Document.Name = Me.GetType.Name
			Else
				Document.Name = Name
			End If

			'Set overlays on each page
			Dim PageNumber As Integer = 0
			' Overlays are applied after rendering, one page at a time, using the same first-page
			' rule that PageStart used to size the sections.
			For Each P As DataDynamics.ActiveReports.Document.Page In Document.Pages
				PageNumber += 1
				If PageNumber = 1 AndAlso FirstPageHeaderOverlay IsNot Nothing Then
					FirstPageHeaderOverlay.ApplyTo(P)
				ElseIf HeaderOverlay IsNot Nothing Then
					HeaderOverlay.ApplyTo(P)
				End If
				If PageNumber = 1 AndAlso FirstPageFooterOverlay IsNot Nothing Then
					FirstPageFooterOverlay.ApplyTo(P)
				ElseIf FooterOverlay IsNot Nothing Then
					FooterOverlay.ApplyTo(P)
				End If
			Next

			'Add default bookmark
			If AddDefaultBookmark _
			AndAlso Document.Pages.Count > 0 Then
				' The first page is bookmarked with the trimmed default name. Blank names are
				' skipped.
				AddBookmarkIfNotBlank(DefaultBookmarkName, Document.Pages(0), 0)
			End If

			' With the default value of 1, every offset is reset to 0, so bookmarks point to the
			' top of their page. A value of zero leaves offsets as they are.
			If OffsetBookmarksBy = DefaultOffsetBookmarksBy Then
				'Offsets are ignored, bookmarks point to the top of their page
				For Each B As DataDynamics.ActiveReports.Document.Bookmark In Document.Bookmarks
					B.Offset = 0
				Next
			ElseIf OffsetBookmarksBy < 0 Then
				'Offset bookmarks by a negative number, bookmarks that would be
				'moved from one page to the previous are made to appear at
				'the top of the page
				For Each B As DataDynamics.ActiveReports.Document.Bookmark In Document.Bookmarks
					' For example, an offset of 0.3 shifted by -0.5 is clamped to 0, while an
					' offset of 2.0 becomes 1.5.
					B.Offset = Math.Max(B.Offset + _OffsetBookmarksBy, 0)
				Next
			End If
		End Sub


#End Region

#Region "Shared methods and properties"

		''' <summary>
		''' A shared factory that lets callers build StackInfo items inline with optional padding,
		''' defaulting to zero before and after.
		''' </summary>
		Public Shared Function StackInfo( _
		 ByVal Control As DataDynamics.ActiveReports.ARControl, _
		 Optional ByVal PaddingBefore As Single = 0, _
		 Optional ByVal PaddingAfter As Single = 0) As StackInfo
			Return New StackInfo(Control, PaddingBefore, PaddingAfter)
		End Function

#End Region

	End Class

End Namespace
