Namespace Controls
Partial Public Class ComboButton

	Private _Icon As Icon = Nothing
	Private _PictureOffset As Point = Point.Empty

	''' <summary>
	''' The button fills the control inside the one-pixel frame at top, bottom and right (its left
	''' edge is the pixel shared with the linked control); a custom Image is centred in it at its own
	''' size, moved by PictureOffset and cut to the button.
	''' </summary>
	Private Sub CalcRects()
		ButtonRect = New Rectangle(0, 1, System.Math.Max(0, Width - 1), System.Math.Max(0, Height - 2))
		If _Image Is Nothing Then
			PictureRect = Rectangle.Empty
		Else
			PictureRect = New Rectangle(ButtonRect.Left + (ButtonRect.Width - _Image.Width) \ 2 + _PictureOffset.X, _
				ButtonRect.Top + (ButtonRect.Height - _Image.Height) \ 2 + _PictureOffset.Y, _Image.Width, _Image.Height)
			PictureRect.Intersect(ButtonRect)
		End If
		Invalidate()
	End Sub

	''' <summary>
	''' The designers of the other ComboButton (BriroZo.Controls, DorraNex.Commercial.Controls, DorraNex.Common.Controls, DorraNex.Commercial.Printing) give the picture as an Icon: it is
	''' shown as the custom Image.
	''' </summary>
	Public Property Icon() As Icon
		Get
			Return _Icon
		End Get
		Set(ByVal Value As Icon)
			_Icon = Value
			Image = If(Value Is Nothing, Nothing, Value.ToBitmap())
		End Set
	End Property

	Private Function ShouldSerializeIcon() As Boolean
		Return _Icon IsNot Nothing
	End Function

	''' <summary>Moves the picture from the centre of the button.</summary>
	Public Property PictureOffset() As Point
		Get
			Return _PictureOffset
		End Get
		Set(ByVal Value As Point)
			_PictureOffset = Value
			CalcRects()
		End Set
	End Property

	Private Function ShouldSerializePictureOffset() As Boolean
		Return Not _PictureOffset.IsEmpty
	End Function

End Class
End Namespace
