Option Strict On
Option Explicit On
Option Infer Off

Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Controls
    ''' <summary>
    ''' An easy to use themeable panel that automatically tracks its parents background color and has a nice shadow.
    ''' </summary>
    ''' <remarks>
    ''' Use the <see cref="AutoTrackParentBackColor"/> and <see cref="BackColor"/> properties to override autotracking 
    ''' of the parent panels background color. 
    ''' Note! This panel does not work well with other container controls. It is meant to be used only as a general use general panel.
    ''' </remarks>
    Public Class ShadowPanel
        Inherits ContainerControl

        '=============================
        ' Properties
        '=============================

        Private DefaultFadeFromColor As Color = Color.FromArgb(64, 64, 64)
        Private DefaultFadeToColor As Color = Color.FromArgb(64, 64, 64)
        Private _FadeFromColor As Color
        Private _FadeToColor As Color
        Private _AutoTrackParentBackColor As Boolean


#Region "Settable properties: BackColor, FadeFromColor, FadeToColor, AutoTrackBackColor"

        ''' <summary>BackColor defines the background color for the FadePanel.</summary>
        Public Overrides Property BackColor() As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(ByVal value As Color)
                MyBase.BackColor = value
            End Set
        End Property
        ''' <summary>Used by the designer to determine whether or not to serialize BackColor changes.</summary>
        Public Overridable Function ShouldSerializeBackColor() As Boolean
            ' Parent is dereferenced without a check, so this needs the panel to be inside a
            ' container.
            Return (Not (BackColor.Equals(Parent.BackColor)))
        End Function
        ''' <summary>Resets the BackColor to the default value.</summary>
        Public Overrides Sub ResetBackColor()
            ' Like the serializer check, this requires a parent.
            BackColor = Parent.BackColor
        End Sub


        ''' <summary>FadeFromColor defines the starting color of the gradient color range.</summary>
        Public Property FadeFromColor() As Color
            Get
                Return _FadeFromColor
            End Get
            Set(ByVal value As Color)
                ' The setter repaints even when the value has not changed.
                _FadeFromColor = value : Invalidate()
            End Set
        End Property
        ''' <summary>Resets the FadeFromColor to the default value.</summary>
        Public Overridable Sub ResetFadeFromColor()
            FadeFromColor = DefaultFadeFromColor
        End Sub
        ''' <summary>
        ''' Used by C-less designers to determine whether or not to serialize FadeFromColor changes.
        ''' </summary>
        Private Function ShouldSerializeFadeFromColor() As Boolean
            Return (Not _FadeFromColor.Equals(DefaultFadeFromColor))
        End Function


        ''' <summary>FadeToColor defines the ending color of the gradient color range.</summary>
        Public Property FadeToColor() As Color
            Get
                Return _FadeToColor
            End Get
            Set(ByVal value As Color)

                _FadeToColor = value

                Invalidate()
            End Set
        End Property
        ''' <summary>Resets the FadeToColor to the default value.</summary>
        Public Overridable Sub ResetFadeToColor()
            FadeToColor = DefaultFadeToColor
        End Sub
        ''' <summary>
        ''' Used by C-less designers to determine whether or not to serialize FadeToColor changes.
        ''' </summary>
        Private Function ShouldSerializeFadeToColor() As Boolean
            Return (Not _FadeToColor.Equals(DefaultFadeToColor))
        End Function

        ''' <summary>Determines if the BackColor should automatically be synchronized to the parent controls BackColor.</summary>
        <DefaultValue(True)> _
        Public Property AutoTrackParentBackColor() As Boolean
            Get
                Return _AutoTrackParentBackColor
            End Get
            Set(ByVal value As Boolean)
                _AutoTrackParentBackColor = value
                ' Switching tracking on copies the colour at once, but only when a parent exists.
                ' Switching it off leaves BackColor as it is.
                If (_AutoTrackParentBackColor = True) AndAlso Parent IsNot Nothing Then
                    BackColor = Parent.BackColor
                End If
            End Set
        End Property

#End Region

#Region "Partially browsable and serializable properties: BorderColor"

        Private DefaultBorderColor As Color = Color.FromArgb(64, 64, 64)
        Private _BorderColor As Color

        ''' <summary>Gets or sets the BorderColor (partially serializable and browsable property).</summary>
        Public Property BorderColor() As Color
            Get
                Return _BorderColor
            End Get
            Set(ByVal value As Color)
                ' Assigning an equal colour skips the repaint.
                If _BorderColor.Equals(value) Then Exit Property
                _BorderColor = value
                Invalidate()
            End Set
        End Property
        ''' <summary>Used by designers to determine whether or not to serialize BorderColor changes.</summary>
        Public Function ShouldSerializeBorderColor() As Boolean
            Return (Not _BorderColor.Equals(DefaultBorderColor))
        End Function
        ''' <summary>Resets the property to the default value.</summary>
        Public Sub ResetBorderColor()
            ' This writes the field directly, so it repaints even when the colour was already the
            ' default.
            _BorderColor = DefaultBorderColor : Invalidate()
        End Sub

#End Region

#Region "Nonbrowsable but serializeable properties: Padding"

        Private DefaultPadding As New Padding(0)

        ''' <summary>Starts with the default Padding, which keeps the 2-pixel band of the outline and shadow.</summary>
        Public Sub New()
            Padding = DefaultPadding
        End Sub

        ''' <summary>Gets or sets the padding of the ShadowPanel. It currently does not work yet.</summary>
        Public Shadows Property Padding() As Padding
            Get
                Dim padding_interior As Padding = MyBase.Padding
                ' The base Padding stores the public value plus 2 on every side, reserving the
                ' band used by the outline and shadow. A base value of 5 reads back as 3.
                Dim padding_exterior As New Padding(padding_interior.Left - 2, padding_interior.Top - 2, padding_interior.Right - 2, padding_interior.Bottom - 2)
                Return padding_exterior
            End Get
            Set(ByVal value As Padding)
                Dim padding_exterior As Padding = value
                ' The comparison uses the translated getter value, so assigning the same value
                ' changes nothing.
                If padding_exterior.Equals(Padding) Then Exit Property
                ' Setting 3 on a side stores 5 in the base Padding.
                Dim padding_interior As New Padding(padding_exterior.Left + 2, padding_exterior.Top + 2, padding_exterior.Right + 2, padding_exterior.Bottom + 2)
                MyBase.Padding = padding_interior
            End Set
        End Property
        ''' <summary>Resets the Padding to the default value.</summary>
        Public Sub ResetPadding()
            ' The public value goes back to zero and the base Padding to 2 on each side.
            Padding = DefaultPadding
        End Sub
        ''' <summary>Used by designers to determine whether or not to serialize Padding changes.</summary>
        Private Function ShouldSerializePadding() As Boolean
            Return (Not Padding.Equals(DefaultPadding))
        End Function

#End Region

        '=============================
        ' Painting / Formatting
        '=============================

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' Fills the client area with BackColor before drawing. The strips outside the gradient
            ' box therefore show the tracked parent colour, and the shadow is drawn over them.
            MyBase.OnPaintBackground(e)

            Dim shadow_interior_alpha As Integer = 80
            Dim shadow_border_alpha As Integer = 160

            ' Any exception raised while drawing is swallowed, so a failed paint leaves only the
            ' background. A very small client area gives the box a zero or negative size, which
            ' the gradient brush does not accept.
            Try

                Dim interior As Rectangle
                Dim rect As Rectangle = ClientRectangle

                ' The box is inset 2 px at the top left, and its size is reduced by 5 so the 2 px
                ' shadow still fits. For a client width of 100, the box spans x 2 to 97, the inner
                ' shadow falls at x 98 and the outer shadow at x 99, the last visible column.
                interior = New Rectangle(2, 2, rect.Width - 5, rect.Height - 5)

                ' Draw the shadows
                Dim path_exterior As Point() = {New Point(interior.Left + 2, interior.Bottom + 2), New Point(interior.Right + 2, interior.Bottom + 2), New Point(interior.Right + 2, interior.Top + 2)}
                Dim path_interior As Point() = {New Point(interior.Left + 1, interior.Bottom + 1), New Point(interior.Right + 1, interior.Bottom + 1), New Point(interior.Right + 1, interior.Top + 1)}

                ' A pen width of 0 always draws exactly one pixel wide, whatever transform is set
                ' on the Graphics.
                Using pen As New Pen(Color.FromArgb(shadow_interior_alpha, _BorderColor), 0)
                    e.Graphics.DrawLines(pen, path_exterior)
                End Using
                Using pen As New Pen(Color.FromArgb(shadow_border_alpha, _BorderColor), 0)
                    e.Graphics.DrawLines(pen, path_interior)
                End Using


                ' Draw the interior fill
                Using brush As New LinearGradientBrush(interior, _FadeFromColor, _FadeToColor, LinearGradientMode.Vertical)
                    ' The vertical mode puts FadeFromColor at the top edge and FadeToColor at the
                    ' bottom.
                    e.Graphics.FillRectangle(brush, interior)
                End Using

                ' Draw the outline
                Using pen As New Pen(_BorderColor, 0)
                    ' The outline is drawn last so that it sits on top of the edges of the fill.
                    e.Graphics.DrawRectangle(pen, interior)
                End Using
            Catch
            End Try
        End Sub

        '=============================
        ' Other
        '=============================

        ''' <summary>
        ''' Property modified handler.
        ''' </summary>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Protected Overrides Sub OnParentBackColorChanged(ByVal e As System.EventArgs)
            MyBase.OnParentBackColorChanged(e)
            ' Keeps following the container's colour after later changes, but only while tracking
            ' is on.
            If _AutoTrackParentBackColor = True Then BackColor = Parent.BackColor
        End Sub
    End Class
End Namespace
