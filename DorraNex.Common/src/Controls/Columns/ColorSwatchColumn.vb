' Shows each row's color value as a filled swatch instead of text. The constructor binds the
' column to a property, "ColorString" by default, and fixes it as a narrow cell centered without
' wrapping. For each cell, the private cell class converts the bound string to a Color. It lets
' the base text-box cell paint normally, then draws the swatch over a rectangle inset from the
' cell edges.
Option Compare Text

Imports BriroZo.Converters
Imports BriroZo.Utils.GDI.Renderers

Namespace Controls.Columns

  Public Class ColorSwatchColumn
    Inherits ColumnBase

    ''' <summary>
    ''' Both arguments are optional, so New ColorSwatchColumn() binds "ColorString" under the header
    ''' "Color".
    ''' </summary>
    Public Sub New(Optional DataPropertyName As String = "ColorString", Optional HeaderText As String = "Color")
      MyBase.New(New ColorSwatchCell)
      Me.DataPropertyName = DataPropertyName
      Me.HeaderText = HeaderText

      'Set ColumnWidth:  too large squishes other cells.  Default is 100.  Should be square
      Me.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
      ' Autosizing is off, so this fixed 24 px width stays unless a caller changes it.
      Me.Width = 24

      'Set Column style
      With Me.DefaultCellStyle
        .WrapMode = DataGridViewTriState.[False]
        .Alignment = DataGridViewContentAlignment.MiddleCenter
      End With
    End Sub

    ''' <summary>
    ''' Inherits the text-box cell, so editing and the formatted value behave as text; only painting
    ''' differs.
    ''' </summary>
    Private Class ColorSwatchCell
      Inherits DataGridViewTextBoxCell
      Public Sub New()

      End Sub

      Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal elementState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)
        ' The value is cast with CStr, so the bound property must hold a string, and Color.Empty
        ' is passed as the second argument for strings that do not convert.
        Dim cellColor As Color = ColorConverterEx.ConvertFromString(CStr(value), Color.Empty)

        'Shrink cellbounds to make a new rectangle for the swatch
        Dim rect As Rectangle = Rectangle.Inflate(cellBounds, -2, -2)

        paintParts = paintParts Xor DataGridViewPaintParts.None

        Using clipCopy As Region = g.Clip
          clipCopy.Exclude(rect)
        End Using
        ' The base paints first so the swatch drawn next lands on top of whatever it painted
        ' inside the rectangle.
        MyBase.Paint(g, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)

        'Draw the swatch
        RenderColorSwatch(g, rect, cellColor)
      End Sub

      Protected Overrides Sub PaintBorder(ByVal g As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal bounds As System.Drawing.Rectangle, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle)
        MyBase.PaintBorder(g, clipBounds, bounds, cellStyle, advancedBorderStyle)
      End Sub

      Protected Overrides Sub PaintErrorIcon(ByVal g As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellValueBounds As System.Drawing.Rectangle, ByVal errorText As String)
        MyBase.PaintErrorIcon(g, clipBounds, cellValueBounds, errorText)
      End Sub

    End Class

  End Class
End Namespace
