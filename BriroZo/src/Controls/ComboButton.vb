' Draws a drop-down style button that can attach to the right edge of another control, the linked
' control, so that the pair looks like one combo box. Mouse handlers set DrawState, whose setter
' repaints only on a real change, and OnPaint picks a visual-style part for that state. When
' visual styles are unavailable it falls back to ControlPaint. Position is kept in step both ways:
' moving or sizing the button drags the linked control along, and the linked control's SizeChanged
' and LocationChanged events pull the button back beside it. A flag set during the first direction
' stops the second from firing back into it.
Option Compare Text

Imports BriroZo.Enums
Imports BriroZo.Utils

Namespace Controls
Partial Public Class ComboButton
	Inherits System.Windows.Forms.Control

	''' <summary>
	''' Read by OnPaint and by the mouse hit tests; CalcRects is called whenever the size or the
	''' image changes.
	''' </summary>
	Private ButtonRect, PictureRect As Rectangle

	Private _DrawState As DrawStateEnum = DrawStateEnum.Normal
	Private _ImageType As ImageTypeEnum = ImageTypeEnum.Default
	Private _Image As Image = Nothing
	''' <summary>
	''' WithEvents lets the Handles clause below follow whichever control is assigned, and
	''' reassigning drops the handlers from the previous one.
	''' </summary>
	Private WithEvents _LinkedControl As Control

	''' <summary>
	''' True only while SetBoundsCore moves the linked control, so the LocationChanged this causes
	''' does not call PositionControl and re-enter the layout.
	''' </summary>
	Private BypassPositionControlRequestHandler As Boolean = False


	Public Sub New()
		' ResizeRedraw repaints on every resize, and with StandardDoubleClick off quick clicks
		' arrive as separate presses; the last two flags remove paint flicker.
		SetStyle(ControlStyles.ResizeRedraw, True)
		SetStyle(ControlStyles.StandardDoubleClick, False)
		SetStyle(ControlStyles.AllPaintingInWmPaint, True)
		SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

		Size = New Size(17, 21)
	End Sub

	Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
		Try
			' Created once per instance and reused; its constructor throws where visual styles are
			' unsupported, and that sends painting to the Catch When branch below.
			Static Renderer As New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)

			With Renderer
				' The background starts at x = -1 and is one pixel wider, so its left border falls
				' outside the control and the edge blends with whatever sits to its left.
				Dim TextBoxRect As Rectangle = Me.ClientRectangle, _
					BackgroundRect As New Rectangle(-1, TextBoxRect.Top, TextBoxRect.Width + 1, TextBoxRect.Height)

				.SetParameters(VisualStyles.VisualStyleElement.TextBox.TextEdit.Normal)

				.DrawBackground(e.Graphics, BackgroundRect)

				' Default draws the combo drop-down arrow; any other type draws a plain scrollbar
				' thumb as the button face.
				If _ImageType = ImageTypeEnum.Default Then
					Select Case _DrawState
						Case DrawStateEnum.Normal
							.SetParameters(VisualStyles.VisualStyleElement.ComboBox.DropDownButton.Normal)
						Case DrawStateEnum.Hover
							.SetParameters(VisualStyles.VisualStyleElement.ComboBox.DropDownButton.Hot)
						Case DrawStateEnum.Pressed
							.SetParameters(VisualStyles.VisualStyleElement.ComboBox.DropDownButton.Pressed)
						Case DrawStateEnum.Disabled
							.SetParameters(VisualStyles.VisualStyleElement.ComboBox.DropDownButton.Disabled)
					End Select

					.DrawBackground(e.Graphics, ButtonRect)
				Else
					Select Case _DrawState
						Case DrawStateEnum.Normal
							.SetParameters(VisualStyles.VisualStyleElement.ScrollBar.ThumbButtonHorizontal.Normal)
						Case DrawStateEnum.Hover
							.SetParameters(VisualStyles.VisualStyleElement.ScrollBar.ThumbButtonHorizontal.Hot)
						Case DrawStateEnum.Pressed
							.SetParameters(VisualStyles.VisualStyleElement.ScrollBar.ThumbButtonHorizontal.Pressed)
						Case DrawStateEnum.Disabled
							.SetParameters(VisualStyles.VisualStyleElement.ScrollBar.ThumbButtonHorizontal.Disabled)
					End Select

					' The bounds reach one pixel past the right, top and bottom edges while the
					' clip rectangle is inset by one, so the thumb's outer border is cut off; a
					' ButtonRect of 0,0,17,21 draws at 0,-1,18,23 clipped to 1,1,16,19.
					.DrawBackground(e.Graphics, New Rectangle(ButtonRect.Left, ButtonRect.Top - 1, ButtonRect.Width + 1, ButtonRect.Height + 2), _
									New Rectangle(ButtonRect.Left + 1, ButtonRect.Top + 1, ButtonRect.Width - 1, ButtonRect.Height - 2))
				End If


				' The picture is drawn on top only in Custom mode with an image set.
				If _ImageType = ImageTypeEnum.Custom AndAlso _Image IsNot Nothing Then e.Graphics.DrawImage(_Image, PictureRect)

			End With
		Catch When Not VisualStyles.VisualStyleRenderer.IsSupported
			' Without visual styles (Mono has none) the same parts are drawn with ControlPaint.
			Dim State As ButtonState = If(_DrawState = DrawStateEnum.Pressed, ButtonState.Pushed, If(_DrawState = DrawStateEnum.Disabled, ButtonState.Inactive, ButtonState.Normal))
			' ButtonState has no hover value, so Hover is drawn the same as Normal here.
			If _ImageType = ImageTypeEnum.Default Then
				ControlPaint.DrawComboButton(e.Graphics, ButtonRect, State)
			Else
				ControlPaint.DrawButton(e.Graphics, ButtonRect, State)
				If _ImageType = ImageTypeEnum.Custom AndAlso _Image IsNot Nothing Then e.Graphics.DrawImage(_Image, PictureRect)
			End If
		Catch
		End Try
	End Sub


	Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
		MyBase.OnSizeChanged(e)
		CalcRects()
	End Sub

	Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
		MyBase.OnMouseDown(e)

		' Only a press inside the button area shows as pressed.
		If ButtonRect.Contains(e.Location) Then DrawState = DrawStateEnum.Pressed
	End Sub

	Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
		MyBase.OnMouseMove(e)

		Dim ButtonRectContainsMouse As Boolean = ButtonRect.Contains(e.Location)

		' Case order matters: leaving the button area resets to Normal even while the mouse is
		' captured, and inside the area a held button (Capture) shows Pressed.
		Select Case True
			Case Not ButtonRectContainsMouse
				DrawState = DrawStateEnum.Normal
			Case Capture
				DrawState = DrawStateEnum.Pressed
			Case Else
				DrawState = DrawStateEnum.Hover
		End Select
	End Sub

	Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
		MyBase.OnMouseLeave(e)

		DrawState = DrawStateEnum.Normal
	End Sub


	Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
		' Without a linked control the bounds are applied unchanged.
		If _LinkedControl Is Nothing Then
			MyBase.SetBoundsCore(x, y, width, height, specified)
			Exit Sub
		End If

		BypassPositionControlRequestHandler = True

		With _LinkedControl
			' The height is forced to the linked control's height, so the pair always lines up.
			MyBase.SetBoundsCore(x, y, width, .Height, specified)

			' The linked control ends one pixel past x: for x = 100 and a width of 80 its left
			' edge is 21 and its right edge is 101, overlapping the button's first column.
			.Location = New Point(x - .Width + 1, y)
		End With

		BypassPositionControlRequestHandler = False
	End Sub

	Protected Sub PositionControl()
		If _LinkedControl Is Nothing Then Exit Sub

		With _LinkedControl
			' Calls the base directly so the override does not move the linked control again; the
			' button starts at the linked control's Right - 1, sharing one column.
			MyBase.SetBoundsCore(.Right - 1, .Top, Width, .Height, BoundsSpecified.All)
		End With

		' Keeps the shared column showing the button over the linked control.
		BringToFront()
	End Sub

	Protected Property DrawState() As DrawStateEnum
		Get
			Return _DrawState
		End Get
		Set(ByVal Value As DrawStateEnum)
			' Mouse moves fire often, so an unchanged state skips the repaint.
			If _DrawState.Equals(Value) Then Exit Property

			_DrawState = Value
			Invalidate()
		End Set
	End Property

	Public Property ImageType() As ImageTypeEnum
		Get
			Return _ImageType
		End Get
		Set(ByVal Value As ImageTypeEnum)
			_ImageType = Utils.Enums.ValidateEnum(Value)
			Invalidate()
		End Set
	End Property

	Private Function ShouldSerializeImageType() As Boolean
		' Parses as (_ImageType = Default) = False, so the designer saves only non-default types.
		Return (_ImageType = ImageTypeEnum.Default = False)
	End Function

	Public Sub ResetImageType()
		ImageType = ImageTypeEnum.Default
	End Sub

	Public Property Image() As Image
		Get
			Return _Image
		End Get
		Set(ByVal Value As Image)
			' A non-Nothing image switches to Custom mode; clearing the image leaves the type as
			' it was.
			If Value IsNot Nothing Then ImageType = ImageTypeEnum.Custom

			_Image = Value

			CalcRects()
		End Set
	End Property

	Private Function ShouldSerializeImage() As Boolean
		' True only when an image is set.
		Return (_Image Is Nothing = False)
	End Function

	Public Sub ResetImage()
		Image = Nothing
	End Sub

	Public Property LinkedControl() As Control
		Get
			Return _LinkedControl
		End Get
		Set(ByVal Value As Control)
			_LinkedControl = Value

			' Snaps the button beside the new control at once; with Nothing this does nothing.
			PositionControl()
		End Set
	End Property

	Private Function ShouldSerializeLinkedControl() As Boolean
		Return (_LinkedControl Is Nothing = False)
	End Function

	Public Sub ResetLinkedControl()
		LinkedControl = Nothing
	End Sub

	Private Sub PositionControlRequestHandler(ByVal sender As Object, ByVal e As EventArgs) Handles _LinkedControl.SizeChanged, _LinkedControl.LocationChanged
		' Ignores events caused by this button's own SetBoundsCore.
		If BypassPositionControlRequestHandler = True Then Exit Sub

		PositionControl()
	End Sub
End Class
End Namespace
