Imports System.ComponentModel

''' <summary>
''' ParentControlDesigner lets child controls be dropped onto the panel at design time.
''' </summary>
<System.ComponentModel.Designer("System.Windows.Forms.Design.ParentControlDesigner, System.Design", GetType(System.ComponentModel.Design.IDesigner))> _
Public Class AlsazoPanel

#Region " Public Types "
    ''' <summary>
    ''' Every member except None maps one-to-one onto Border3DStyle. None means that border is
    ''' skipped.
    ''' </summary>
    Public Enum PanelBorderStyle
        None            ' No border is drawn
        Flat            ' Flat single-line border is drawn
        Bump            ' Small raised border
        Etched          ' Sunken border - 3D 'looking glass' or a 'v' with a shadow
        Raised          ' Raised border
        RaisedInner     ' Slightly raised border
        RaisedOuter     ' Raised border
        Sunken          ' Sunken border
        SunkenInner     ' Slightly sunken border
        SunkenOuter     ' Sunken border
    End Enum

#End Region

    ' constructor
    Public Sub New()
        ' required by the component designer
        Me.InitializeComponent()

        ' need to set the DockPadding.All property, otherwise working in the
        ' WF designer has issues.
        Me.DockPadding.All = 16
    End Sub

    ' overrides
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' overridden to set the redraw style
        Me.ResizeRedraw = True
        ' call the base method
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' The outer border uses the full control bounds, and the inner one is inset from it. For a
    ''' 304x176 panel with inset 8, the inner border is drawn at (8,8) with size 288x160.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' get the panel rectangle
        Dim PanelRectangle As Rectangle = New Rectangle(0, 0, Me.Size.Width, Me.Size.Height)

        ' draw the outside border first
        If (Me._OuterBorderStyle <> PanelBorderStyle.None) Then
            ControlPaint.DrawBorder3D(e.Graphics, PanelRectangle, PanelStyleTo3DStyle(Me._OuterBorderStyle))
        End If

        ' then draw the inner one if we have one
        If (Me._InnerBorderStyle <> PanelBorderStyle.None) Then
            ' Inflate with a negative value shrinks every side by the inset. A negative inset
            ' would push the inner border outward instead.
            PanelRectangle.Inflate(-Me._InnerBorderInsetSize, -Me._InnerBorderInsetSize)
            ControlPaint.DrawBorder3D(e.Graphics, PanelRectangle, PanelStyleTo3DStyle(Me._InnerBorderStyle))
        End If

        ' call the base method so the Paint event is raised
        MyBase.OnPaint(e)
    End Sub

    Private Function PanelStyleTo3DStyle(ByVal PanelBorderStyle As PanelBorderStyle) As Border3DStyle
        ' convert our border style into something useful

        Select Case PanelBorderStyle
            Case PanelBorderStyle.None
                ' OnPaint checks for None before calling, so this branch is never reached from
                ' there.
                Return -1
            Case PanelBorderStyle.Flat
                Return Border3DStyle.Flat
            Case PanelBorderStyle.Bump
                Return Border3DStyle.Bump
            Case PanelBorderStyle.Etched
                Return Border3DStyle.Etched
            Case PanelBorderStyle.Raised
                Return Border3DStyle.Raised
            Case PanelBorderStyle.RaisedInner
                Return Border3DStyle.RaisedInner
            Case PanelBorderStyle.RaisedOuter
                Return Border3DStyle.RaisedOuter
            Case PanelBorderStyle.Sunken
                Return Border3DStyle.Sunken
            Case PanelBorderStyle.SunkenInner
                Return Border3DStyle.SunkenInner
            Case PanelBorderStyle.SunkenOuter
                Return Border3DStyle.SunkenOuter
        End Select
    End Function

    Public Property OuterBorderStyle() As PanelBorderStyle
        Get
            Return Me._OuterBorderStyle
        End Get
        Set(ByVal Value As PanelBorderStyle)
            Me._OuterBorderStyle = Value
            ' Refresh repaints at once, so border changes also show in the designer.
            Me.Refresh()
        End Set
    End Property

    Public Property InnerBorderStyle() As PanelBorderStyle
        Get
            Return Me._InnerBorderStyle
        End Get
        Set(ByVal Value As PanelBorderStyle)
            Me._InnerBorderStyle = Value
            Me.Refresh()
        End Set
    End Property

    Public Property InnerBorderInsetSize() As Integer
        Get
            Return Me._InnerBorderInsetSize
        End Get
        Set(ByVal Value As Integer)
            Me._InnerBorderInsetSize = Value
            Me.Refresh()
        End Set
    End Property

#Region " Private - Properties "

    ''' <summary>
    ''' Defaults are a raised outer border and an etched inner border inset by 8 pixels.
    ''' </summary>
    Private _OuterBorderStyle As PanelBorderStyle = PanelBorderStyle.Raised
    Private _InnerBorderStyle As PanelBorderStyle = PanelBorderStyle.Etched
    Private _InnerBorderInsetSize As Integer = 8

#End Region
End Class
