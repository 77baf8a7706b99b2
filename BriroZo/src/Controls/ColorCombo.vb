Option Compare Text
Option Explicit On

Namespace Controls

    ''' <summary>
    ''' Owner-drawn combo box: each item gets a color swatch when a GetItemColor handler supplies a
    ''' color, and the edit area shows SwatchColor.
    ''' </summary>
    Public Class ColorCombo
        Inherits BriroZo.Controls.AlsazoComboBox

        Public Event GetItemColor(ByRef Sender As Object, ByRef e As GetItemColorEventArgs)
#Region " Helper Methods "
        Protected Overridable Sub OnGetItemColor(ByRef e As GetItemColorEventArgs)
            ' e is passed ByRef, so a handler may replace the whole args object. At design time
            ' the result becomes Color.Empty, which still counts as a value, so swatch space is
            ' still reserved.
            RaiseEvent GetItemColor(Me, e)
            If Utils.Development.IsDesignTime Then
                e.Color = Drawing.Color.Empty
            End If
        End Sub
#End Region

#Region " Message Cracking "
#End Region

#Region " Private Member Variables "
        Private _SwatchWidth As Integer = 20
        Private _SwatchTextSpacing As Integer = 2
        Private _ShowFocusRect As Boolean = True
        Private _AutoSetSwatchColor As Boolean = True
        Private _SwatchColor As Color = Color.Empty

        Private EditSwatchRect As Rectangle
        Private EditClipRect As Rectangle

        Private _Highlight As Color = SystemColors.Highlight
        Private _HighlightText As Color = SystemColors.HighlightText
#End Region

#Region " GDI+ Helper Objects "
        ''' <summary>
        ''' One StringFormat is shared by all instances and set once here: text is left-aligned and
        ''' vertically centered. Changing it while drawing would affect every control.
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
        ''' Values below 5 are stored as 5.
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
        ''' Negative values are stored as 0.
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
        ''' Hides the base property and ignores assignments, so the mode stays at the
        ''' OwnerDrawVariable set in the constructor.
        ''' </summary>
        <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
         System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
        Public Overloads Property DrawMode() As DrawMode
            <System.Diagnostics.DebuggerHidden()> _
            Get
                Return MyBase.DrawMode
            End Get
            <System.Diagnostics.DebuggerHidden()> _
            Set(ByVal Value As DrawMode)
            End Set
        End Property

        ''' <summary>
        ''' Setting repaints the edit swatch at once, not the item list.
        ''' </summary>
        <System.ComponentModel.DefaultValue(GetType(Drawing.Color), "Empty")> _
        Public Property SwatchColor() As Color
            Get
                Return _SwatchColor
            End Get
            Set(ByVal Value As Color)
                ' Set value.
                _SwatchColor = Value

                ' Draw edit swatch.
                RenderEditSwatch()
            End Set
        End Property

        <System.ComponentModel.DefaultValue(True)> _
        Public Property AutoSetSwatchColor() As Boolean
            Get
                Return _AutoSetSwatchColor
            End Get
            Set(ByVal Value As Boolean)
                ' Set value.
                _AutoSetSwatchColor = Value
            End Set
        End Property

#End Region

#Region " Draw Item Method "
        Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
            MyBase.OnDrawItem(e)
            With e
                ' Declare local variables.
                Dim itemValue As Object = Nothing
                Dim itemText As Object = Nothing
                Dim controlRect As Rectangle = .Bounds

                ' Draw the background.
                .DrawBackground()

                ' Check for no index.
                If .Index = -1 Then
                    ' With no item only the background is drawn.
                    Exit Sub
                End If

                ' Get the item's object.
                itemValue = Me.Items(.Index)

                ' Get the item's text.
                If Me.DisplayMember.Length = 0 Then
                    itemText = itemValue.ToString()
                Else
                    ' The base list control resolves the member by name, for a DataRowView as
                    ' well as for a plain object with a property of that name.
                    itemText = Me.GetItemText(itemValue)
                End If

                ' Define event args and fire the GetItemColor event.
                Dim ea As New GetItemColorEventArgs(itemValue, CType(itemText, String))
                OnGetItemColor(ea)

                ' Check if the event returned a color.
                If ea.Color.HasValue Then
                    ' Define rectangles for the swatch and the text.
                    Dim swatchRect As New Rectangle( _
                       .Bounds.Left + 1, .Bounds.Top + 1, _SwatchWidth, .Bounds.Height - 2)
                    ' With bounds at x 0 and 16 high and width 20, the swatch is (1, 1, 20, 14)
                    ' and text starts at x 23. Without a color the text starts at the left edge.
                    controlRect.X = swatchRect.Right + _SwatchTextSpacing

                    ' Draw the color swatch.
                    Utils.GDI.Renderers.RenderColorSwatch( _
                        .Graphics, _
                        swatchRect, _
                        ea.Color.Value)
                End If

                ' Draw the text.
                Using textBrush As New SolidBrush(.ForeColor)
                    ' e.ForeColor follows the item's state, so a selected item gets the highlight
                    ' text color.
                    .Graphics.DrawString(CType(itemText, String), .Font, textBrush, controlRect, SF)
                End Using

                ' Draw the focus rectangle.
                If _ShowFocusRect Then
                    .DrawFocusRectangle()
                End If
            End With
        End Sub
#End Region

#Region " WndProc "
        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            Const WM_PAINT As Integer = &HF
            Const WM_ERASEBKGND As Integer = &H14
            Select Case m.Msg
                ' The base is not called: the edit area is filled with BackColor and the swatch
                ' drawn on the same Graphics.
                Case WM_ERASEBKGND
                    ' Render edit box background then swatch.
                    Using g As Graphics = Graphics.FromHwnd(m.HWnd)
                        Using bgBrush As New SolidBrush(BackColor)
                            g.FillRectangle(bgBrush, EditClipRect)

                            ' Draw edit swatch.
                            RenderEditSwatch(g)
                        End Using
                    End Using
                ' The swatch is drawn after the base paint, which would otherwise cover it.
                Case WM_PAINT
                    ' Basic paint.
                    MyBase.WndProc(m)

                    ' Draw edit swatch.
                    RenderEditSwatch()
                Case Else
                    ' Default processing.
                    MyBase.WndProc(m)
            End Select
        End Sub
#End Region

#Region " On Size Changed "
        ''' <summary>
        ''' The edit area lies inside the 2-pixel frame, left of the drop-down button; the edit swatch
        ''' sits at its left end, SwatchWidth wide.
        ''' </summary>
        Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
            MyBase.OnSizeChanged(e)
            EditClipRect = New Rectangle(2, 2, System.Math.Max(0, ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 4), System.Math.Max(0, ClientSize.Height - 4))
            EditSwatchRect = New Rectangle(EditClipRect.Left + 1, EditClipRect.Top + 1, _SwatchWidth, System.Math.Max(0, EditClipRect.Height - 2))
        End Sub
#End Region

#Region " On Visible Changed "
        Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
            ' Call base method.
            MyBase.OnVisibleChanged(e)

            ' If the control is visible and has not yet been rendered, render it once.
            Static rendered As Boolean = False
            ' rendered is a Static local kept per instance, so this runs only the first time the
            ' control becomes visible. Shrinking and restoring the width forces a resize pass with
            ' the size unchanged.
            If Visible AndAlso Not rendered Then
                ' Set rendered to True.
                rendered = True

                ' Workaround re-render bug.
                Width -= 1
                Width += 1
            End If
        End Sub
#End Region

#Region " On Text Changed "
        Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
            ' Call base method.
            MyBase.OnTextChanged(e)

            ' If necessary, set swatch color.
            If _AutoSetSwatchColor Then
                ' Define event args and fire the GetItemColor event.
                Dim ea As New GetItemColorEventArgs(Me.SelectedItem, Text)
                ' SelectedItem may be Nothing when no item is selected; handlers get Text either
                ' way. If no color comes back, the previous SwatchColor stays.
                OnGetItemColor(ea)

                ' Check if the event returned a color.
                If ea.Color.HasValue Then
                    SwatchColor = ea.Color.Value
                End If
            End If
        End Sub
#End Region

#Region " Render Edit Swatch "
        ''' <summary>
        ''' Draws outside the paint cycle, so the next repaint can erase it; WndProc draws it again
        ''' on WM_PAINT and WM_ERASEBKGND.
        ''' </summary>
        Private Sub RenderEditSwatch()
            ' Render edit swatch.
            Using g As Graphics = CreateGraphics()
                ' Render edit swatch.
                RenderEditSwatch(g)
            End Using
        End Sub

        Private Sub RenderEditSwatch(ByVal g As Graphics)
            ' Render edit swatch.
            Utils.GDI.Renderers.RenderColorSwatch( _
                g, _
                EditSwatchRect, _
                SwatchColor)
        End Sub
#End Region

    End Class

End Namespace
