' Draws a small button with a sunken outer frame and an inner frame that is raised, or flat while
' pressed, plus an optional icon shifted by PictureOffset and grayed when disabled. Paint, mouse
' and property handlers all call DrawControl, which remembers the last explicit state so it can
' redraw without being told it.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
<DefaultEvent("Click")> _
Public Class ComboButton

    Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Last (0) is not a look; it tells DrawControl to reuse the state it last drew.
    ''' </summary>
    Public Enum DrawState
        Last = 0
        Normal
        Over
        Pressed
    End Enum

    Private m_Icon As Icon
    Private m_PictureOffset As Point
    Public Property PictureOffset() As Point
        Get
            Return m_PictureOffset
        End Get
        Set(ByVal Value As Point)
            m_PictureOffset = Value
            Me.Refresh()
        End Set
    End Property

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Repaints the whole control on resize, because the frame spans its full size.
        Me.ResizeRedraw = True

        MyBase.OnLoad(e)
    End Sub

    Private Overloads Sub DrawControl(Optional ByVal DrawState As DrawState = DrawState.Last)
        Const Adjust As Integer = 2
        Dim g As Graphics = Me.CreateGraphics
        ' Starting 2 pixels left pushes the outer frame's left edge out of view; for a 30×20
        ' control r is (-2,0,32,20), and the Inflate below gives (0,2,28,16).
        Dim r As New Rectangle(-1 * Adjust, 0, Me.Size.Width + Adjust, Me.Size.Height)
        ' A Static local in an instance method is kept per instance, so each button remembers its
        ' own state, starting at Normal.
        Static StaticDrawState As DrawState = DrawState.Normal

        If DrawState = DrawState.Last Then
            DrawState = StaticDrawState
        Else
            StaticDrawState = DrawState
        End If

        ControlPaint.DrawBorder3D(g, r, Border3DStyle.Sunken, Border3DSide.Top Or Border3DSide.Right Or Border3DSide.Bottom Or Border3DSide.Middle)
        r.Inflate(-1 * Adjust, -1 * Adjust)
        ControlPaint.DrawBorder3D(g, r, IIf(DrawState = DrawState.Pressed, Border3DStyle.Flat, Border3DStyle.Raised), Border3DSide.All)

        If Icon Is Nothing = False Then
            ' Pressed moves the icon one pixel down and right.
            If DrawState = DrawState.Pressed Then r.Offset(1, 1)
            r.Offset(m_PictureOffset.X, m_PictureOffset.Y)
            If Me.Enabled Then
                g.DrawIconUnstretched(m_Icon, r)
            Else
                Using bmp As Bitmap = m_Icon.ToBitmap()
                    ControlPaint.DrawImageDisabled(g, bmp, r.X, r.Y, Me.BackColor)
                End Using
            End If
        End If

        ' The Graphics came from CreateGraphics, so it must be disposed here.
        g.Dispose()
    End Sub
    Protected Overloads Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        DrawControl(DrawState.Last)
    End Sub
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        DrawControl(DrawState.Pressed)

        MyBase.OnMouseDown(e)
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        DrawControl(DrawState.Normal)

        MyBase.OnMouseUp(e)
    End Sub
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' While the left button is held, the button looks pressed only with the pointer inside
            ' its bounds.
            DrawControl(IIf(IsOver(e.X, e.Y), DrawState.Pressed, DrawState.Normal))
        End If

        MyBase.OnMouseMove(e)
    End Sub

    Private Function IsOver(ByVal X As Integer, ByVal Y As Integer) As Boolean
        Dim c As New Rectangle(New Point(0, 0), Me.Size)
        Return c.Contains(X, Y)
    End Function

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        DrawControl(DrawState.Normal)
        MyBase.OnClick(e)
    End Sub


    Public Property Icon() As Icon
        Get
            Return m_Icon
        End Get
        Set(ByVal Value As Icon)
            m_Icon = Value
            ' Redraws at once in the remembered state.
            DrawControl()
        End Set
    End Property

End Class
