' Provides a fixed-width, read-only grid column whose cells show a color swatch in place of text.
' Each cell turns its bound value into a Color in GetFormattedValue, and Paint then draws the
' normal cell background with no text and fills an inset rectangle with that color.
Option Compare Text

Imports BriroZo.Utils.GDI

Namespace Controls.DataGridViewColumns
#Region " ColorSwatchColumn "
Public Class ColorSwatchColumn
	Inherits DataGridViewColumn

	Public Sub New()
		MyBase.New(New ColorSwatchCell)

		' Binds to a "Color" data property by default; the narrow, fixed width only has room for
		' the swatch.
		DataPropertyName = "Color"
		Width = 22
		Resizable = DataGridViewTriState.False
		Me.ReadOnly = True
	End Sub
End Class
#End Region

#Region " ColorSwatchCell "
Public Class ColorSwatchCell
	Inherits DataGridViewTextBoxCell

#Region " Class Construction "
	Public Sub New()
	End Sub
#End Region

	Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object
		' Color values pass straight through; anything else is converted from its string form.
		If TypeOf (value) Is Color Then Return value

		Try
			Return StringToColor(CStr(value))
		Catch ex As Exception
			' Any value that cannot be converted becomes Color.Empty, which Paint skips.
			Return Color.Empty
		End Try
	End Function

	Protected Overrides Sub Paint(ByVal Graphics As System.Drawing.Graphics, ByVal ClipBounds As System.Drawing.Rectangle, ByVal CellBounds As System.Drawing.Rectangle, ByVal RowIndex As Integer, ByVal CellState As System.Windows.Forms.DataGridViewElementStates, ByVal Value As Object, ByVal FormattedValue As Object, ByVal ErrorText As String, ByVal CellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal AdvBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal PaintParts As System.Windows.Forms.DataGridViewPaintParts)
		' Empty strings let the base draw the background, borders and selection without any text.
		MyBase.Paint(Graphics, ClipBounds, CellBounds, RowIndex, CellState, String.Empty, String.Empty, ErrorText, CellStyle, AdvBorderStyle, PaintParts)

		Dim ColorSwatchBrushColor As Color
		If FormattedValue Is Nothing Then
			ColorSwatchBrushColor = ColorSwatchBrushColor
		Else
			ColorSwatchBrushColor = CType(FormattedValue, Color)
		End If

		' A Nothing value leaves the default color, whose alpha is zero, so nothing is drawn for
		' it, for Color.Empty or for fully transparent colors.
		If ColorSwatchBrushColor.A = 0 Then Exit Sub

		' Leaves a two-pixel margin on every side: a 22 x 20 cell gives an 18 x 16 swatch.
		Dim ColorSwatchRect As Rectangle = Rectangle.Inflate(CellBounds, -2, -2)

		Renderers.RenderColorSwatch(Graphics, ColorSwatchRect, ColorSwatchBrushColor, SystemColors.ControlDark)
	End Sub
End Class
#End Region
End Namespace
