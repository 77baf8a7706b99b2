' Owner-drawn list box that lets its owner colour each row. For every item drawn it raises
' GetItemColor with the item and its display text. When a handler supplies a colour, a swatch is
' painted at the left of the row and the text is moved right of it. The constructor forces
' variable owner draw and the DrawMode property discards assignments, so OnDrawItem does all item
' rendering. Swatch width, swatch-to-text spacing and the focus rectangle are adjustable, and each
' setter repaints the control.
Option Compare Text
Option Explicit On

Namespace Controls

    Public Class ColorListBox
        Inherits System.Windows.Forms.ListBox

        ''' <summary>
        ''' Arguments are passed ByRef. Handlers report a colour by setting e.Color, and leaving it
        ''' without a value means no swatch is drawn.
        ''' </summary>
        Public Event GetItemColor(ByRef Sender As Object, ByRef e As GetItemColorEventArgs)
#Region " Helper Methods "
        Protected Overridable Sub OnGetItemColor(ByRef e As GetItemColorEventArgs)
            RaiseEvent GetItemColor(Me, e)
            ' At design time any colour set by handlers is overwritten with Color.Empty. Because
            ' e.Color then has a value, a swatch is still drawn, only with the empty colour.
            If Utils.Development.IsDesignTime Then
                e.Color = Drawing.Color.Empty
            End If
        End Sub
#End Region

#Region " Private Member Variables "
        Private _SwatchWidth As Integer = 20
        Private _SwatchTextSpacing As Integer = 2
        Private _ShowFocusRect As Boolean = True
        Private _Highlight As Color = SystemColors.Highlight
        Private _HighlightText As Color = SystemColors.HighlightText
        Private _NoFocusHighlight As Color = SystemColors.Highlight
        Private _NoFocusHighlightText As Color = SystemColors.HighlightText
#End Region

#Region " GDI+ Helper Objects "
        ''' <summary>
        ''' One StringFormat is shared by all instances: text starts at the left of its rectangle
        ''' and is centred vertically in the row.
        ''' </summary>
        Private Shared SF As New StringFormat
#End Region

        Shared Sub New()
            With SF
                .Alignment = StringAlignment.Near
                .LineAlignment = StringAlignment.Center
            End With
        End Sub

#Region " Constructor "
        ''' <summary>
        ''' The draw mode is set through MyBase because this class's own DrawMode setter ignores
        ''' values.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            ' Set double buffer style flag.
            SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

            ' Set draw mode.
            MyBase.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        End Sub
#End Region

#Region " Public Properties "

        ''' <summary>
        ''' Values below 5 are raised to 5, so setting 0 gives a 5-pixel swatch.
        ''' </summary>
        <System.ComponentModel.DefaultValue(20)> _
        Public Property SwatchWidth() As Integer
            Get
                Return _SwatchWidth
            End Get
            Set(ByVal Value As Integer)
                ' Set value.
                _SwatchWidth = Math.Max(Value, 5)

                ' Repaint control.
                Invalidate()
            End Set
        End Property


        ''' <summary>
        ''' Negative spacing is clamped to 0.
        ''' </summary>
        <System.ComponentModel.DefaultValue(2)> _
        Public Property SwatchTextSpacing() As Integer
            Get
                Return _SwatchTextSpacing
            End Get
            Set(ByVal Value As Integer)
                ' Set value.
                _SwatchTextSpacing = Math.Max(Value, 0)

                ' Repaint control.
                Invalidate()
            End Set
        End Property

        <System.ComponentModel.DefaultValue(True)> _
        Public Property ShowFocusRect() As Boolean
            Get
                Return _ShowFocusRect
            End Get
            Set(ByVal Value As Boolean)
                ' Set value.
                _ShowFocusRect = Value

                ' Repaint control.
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The getter reports the base mode and the setter is empty, so assignments from the
        ''' designer or from code leave OwnerDrawVariable in place.
        ''' </summary>
        <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
         System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
        Public Overrides Property DrawMode() As DrawMode
            <System.Diagnostics.DebuggerHidden()> _
            Get
                Return MyBase.DrawMode
            End Get
            <System.Diagnostics.DebuggerHidden()> _
            Set(ByVal Value As DrawMode)
            End Set
        End Property


#End Region

#Region " Draw Item Method "
        Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
            MyBase.OnDrawItem(e)
            With e
                ' Declare local variables.
                Dim itemValue As Object = Nothing
                Dim itemText As String
                ' Starts as the full row bounds and is moved right only when a swatch is drawn.
                Dim controlRect As Rectangle = .Bounds

                ' Draw the background.
                .DrawBackground()

                ' Check for no index.
                If .Index = -1 Then
                    ' The background is painted before this check, so a row with index -1 is still
                    ' cleared.
                    Exit Sub
                End If

                ' Get the item's object.
                If (.Index = 0) AndAlso (Items.Count = 0) Then
                    ' With no items but an index of 0, the control's Name serves as both value and
                    ' text, so the empty list shows its own name.
                    itemValue = Name
                Else
                    itemValue = Items(.Index)
                End If

                ' Get the item's text.
                If (.Index = 0) AndAlso (Items.Count = 0) Then
                    itemText = Name
                ElseIf Me.DisplayMember.Length = 0 Then
                    ' Without a DisplayMember, the item's ToString is shown.
                    itemText = itemValue.ToString()
                Else
                    ' The list control resolves DisplayMember on the item, whether it names a
                    ' property of a plain object or a column of a DataRowView.
                    itemText = GetItemText(itemValue)
                End If

                ' Define event args and fire the GetItemColor event.
                Dim ea As New GetItemColorEventArgs(itemValue, itemText)
                ' Raised once per row each time that row is drawn, so the colour is asked for
                ' again on every repaint.
                OnGetItemColor(ea)

                ' Check if the event returned a color.
                If ea.Color.HasValue Then
                    ' Define rectangles for the swatch and the text.
                    Dim swatchRect As New Rectangle( _
                       .Bounds.Left + 1, .Bounds.Top + 1, _SwatchWidth, .Bounds.Height - 2)
                    ' Example: a row at Left 0, Top 16, Height 16 with default settings gives a
                    ' swatch of (1, 17, 20, 14). Its Right is 21, so the text starts at X 23.
                    controlRect.X = swatchRect.Right + _SwatchTextSpacing

                    ' Draw the color swatch.
                    Utils.GDI.Renderers.RenderColorSwatch( _
                        .Graphics, _
                        swatchRect, _
                        ea.Color.Value)
                End If

                ' Draw the text.
                Using textBrush As New SolidBrush(.ForeColor)
                    ' The brush uses the draw arguments' ForeColor, which gives the highlight text
                    ' colour when the row is selected.
                    .Graphics.DrawString(itemText, .Font, textBrush, controlRect, SF)
                End Using

                ' Draw the focus rectangle.
                If _ShowFocusRect Then
                    ' Drawn after the text so the frame sits on top. DrawFocusRectangle paints
                    ' only when the row's state includes focus.
                    .DrawFocusRectangle()
                End If
            End With
        End Sub
#End Region

    End Class

End Namespace
