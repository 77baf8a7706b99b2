Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace Reports

	''' <summary>
	''' A report run once on its own (headers, footers, stamps) whose first page is then drawn over
	''' the pages of other reports. RequiredHeight is the space a report reserves for it.
	''' </summary>
	Public Class OverlayReport
		Inherits EnhancedReport

		Protected _RequiredHeight As Single = 0

		Public Sub New()
			Me.New(CStr(Nothing))
		End Sub

		Public Sub New(ByVal Name As String)
			MyBase.New(Name)
			' The overlay's own document is never listed, so it takes no bookmark.
			AddDefaultBookmark = False
		End Sub

		Public Property RequiredHeight() As Single
			Get
				Return _RequiredHeight
			End Get
			Set(ByVal value As Single)
				_RequiredHeight = value
			End Set
		End Property

		Public Property prop_RequiredHeight() As Single
			Get
				Return _RequiredHeight
			End Get
			Set(ByVal value As Single)
				_RequiredHeight = value
			End Set
		End Property

		''' <summary>The text box whose font and place a stamp copies; Nothing when the overlay has none.</summary>
		Public Overridable ReadOnly Property DefaultStampTemplate() As DataDynamics.ActiveReports.TextBox
			Get
				Return Nothing
			End Get
		End Property

		''' <summary>
		''' Draws the overlay's rendered first page over Page. The overlay is run first when it has
		''' not run yet.
		''' </summary>
		Public Sub ApplyTo(ByVal Page As Page)
			If Document.Pages.Count = 0 Then
				Run()
			End If
			If Document.Pages.Count > 0 Then
				Page.Overlay(Document.Pages(0))
			End If
		End Sub

	End Class

End Namespace
