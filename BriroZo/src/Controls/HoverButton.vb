' Acts as a button drawn from three images: the normal image when idle, the hover image while the
' pointer is over it and the pressed image while held. Mouse handlers call DrawControl with a
' state, and DrawControl remembers it so property setters and OnPaint can redraw with
' DrawStateEnum.Last. It paints straight onto the control through CreateGraphics. The normal image
' sets the control's size and SetBoundsCore keeps it there; without that image a placeholder is
' painted. Click is raised only from OnMouseUp, when a press ends inside the control.
Option Compare Text

Imports BriroZo.Enums
Imports System.ComponentModel

Namespace Controls
<DefaultEvent("Click")> _
Public Class HoverButton
	Inherits System.Windows.Forms.UserControl


	Private _NormalImage, _HoverImage, _PressedImage As Image

	''' <summary>
	''' Set on mouse down and cleared on mouse up; it decides whether moves show Pressed and whether
	''' a release counts as a click.
	''' </summary>
	Private IsPressed As Boolean = False


#Region " Constructors "
	Public Sub New()
		MyBase.New()

		' The standard click is off so that Click comes only from OnMouseUp below.
		SetStyle(ControlStyles.StandardClick, False)

		' This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region

	<Category("Appearance"), DefaultValue(GetType(Image), Nothing)> Public Property NormalImage() As Image
		Get
			Return _NormalImage
		End Get
		Set(ByVal Value As Image)
			_NormalImage = Value

			' The control takes the image's size, and SetBoundsCore holds it there afterwards.
			If _NormalImage IsNot Nothing Then SetBounds(Left, Top, _NormalImage.Width, _NormalImage.Height)

			' Last redraws whatever state was shown before, now with the new image.
			DrawControl(DrawStateEnum.Last)
		End Set
	End Property

	<Category("Appearance")> Public Property HoverImage() As Image
		Get
			Return _HoverImage
		End Get
		Set(ByVal Value As Image)
			_HoverImage = Value
			DrawControl(DrawStateEnum.Last)
		End Set
	End Property

	<Category("Appearance")> Public Property PressedImage() As Image
		Get
			Return _PressedImage
		End Get
		Set(ByVal Value As Image)
			_PressedImage = Value
			DrawControl(DrawStateEnum.Last)
		End Set
	End Property


	Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
		Focus()

		IsPressed = True
		DrawControl(DrawStateEnum.Pressed)
	End Sub

	Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
		If ClientRectangle.Contains(e.Location) = True Then
			If IsPressed = True Then DrawControl(DrawStateEnum.Pressed) Else DrawControl(DrawStateEnum.Hover)
		Else
			DrawControl(DrawStateEnum.Hover)
		End If
	End Sub

	Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
		DrawControl(DrawStateEnum.Normal)
	End Sub

	Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
		' A release without a matching press here is ignored.
		If IsPressed = False Then Exit Sub

		IsPressed = False

		If ClientRectangle.Contains(e.Location) = True Then
			DrawControl(DrawStateEnum.Hover)

			' Releasing inside the control is the only path that raises Click.
			OnClick(EventArgs.Empty)
		Else
			DrawControl(DrawStateEnum.Normal)
		End If
	End Sub


	Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
		' Without a normal image a maroon placeholder with a message is painted in its place.
		If _NormalImage Is Nothing Then
			With e.Graphics
				.FillRectangle(Brushes.Maroon, ClientRectangle)
				.DrawString("Missing Normal Image", Font, Brushes.White, ClientRectangle)
			End With
		Else
			MyBase.OnPaintBackground(e)
		End If
	End Sub

	Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
		MyBase.OnPaint(e)

		If _NormalImage Is Nothing Then Exit Sub

		' Redraws the remembered state over the freshly painted background.
		DrawControl(DrawStateEnum.Last)
	End Sub

	Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
		If _NormalImage Is Nothing Then
			MyBase.SetBoundsCore(x, y, width, height, specified)
		Else
			' Any requested width and height are replaced by the normal image's size.
			With _NormalImage
				MyBase.SetBoundsCore(x, y, .Width, .Height, specified)
			End With
		End If
	End Sub

	Protected Sub DrawControl(ByVal DrawState As DrawStateEnum)
		If _NormalImage Is Nothing = True Then
			' Refresh repaints through OnPaintBackground, which shows the placeholder.
			Refresh()
			Exit Sub
		End If

		' Kept per instance between calls; it is what DrawStateEnum.Last resolves to.
		Static LastDrawState As DrawStateEnum = DrawStateEnum.Normal
		Dim CurrentImage As Image = Nothing

		If DrawState = DrawStateEnum.Last Then
			DrawState = LastDrawState
		Else
			LastDrawState = DrawState
		End If

		Select Case DrawState
			Case DrawStateEnum.Hover
				CurrentImage = _HoverImage
			Case DrawStateEnum.Pressed
				CurrentImage = _PressedImage
			Case Else
				CurrentImage = _NormalImage
		End Select

		' A missing hover or pressed image falls back to the normal image.
		If CurrentImage Is Nothing = True Then CurrentImage = _NormalImage

		' Draws outside the paint cycle on a temporary Graphics, which is disposed right after.
		With CreateGraphics
			.DrawImage(CurrentImage, 0, 0, CurrentImage.Width, CurrentImage.Height)
			.Dispose()
		End With
	End Sub
End Class
End Namespace
