' Panel that draws up to two 3D borders on its own surface: an outer one along the control's edges
' and an inner one inset by a set number of pixels. Each border's look is chosen from an enum that
' also offers alias names. The three properties store their value and call Refresh. OnPaint reads
' them and maps each style to a Border3DStyle through PanelStyleTo3DStyle, and ResizeRedraw makes
' the borders follow size changes.
Namespace Controls
<System.ComponentModel.Designer("System.Windows.Forms.Design.ParentControlDesigner, System.Design", GetType(System.ComponentModel.Design.IDesigner))> _
Public Class AlsazoPanel

    ''' <summary>
    ''' DockPadding keeps docked children 16 pixels from each edge, which with the default inset of
    ''' 8 leaves room around the inner border.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.DockPadding.All = 16

    End Sub


#Region " Properties "
    ''' <summary>
    ''' Values 0 to 9 are the distinct styles, and the alias members reuse those values, so
    ''' PanelStyleTo3DStyle needs no cases for them. For example, Inset has value 7, the same as
    ''' Sunken, and is drawn as Border3DStyle.Sunken.
    ''' </summary>
    Public Enum PanelBorderStyle
        None = 0
        Flat = 1
        Bump = 2
        Etched = 3
        Raised = 4
        RaisedInner = 5
        RaisedOuter = 6
        Sunken = 7
        SunkenInner = 8
        SunkenOuter = 9
        ' The callers' other names, each drawn as the Border3DStyle it reads as.
        [Single] = Flat
        EtchedIn = Etched
        Dent = Etched
        EtchedOut = Bump
        Inset = Sunken
        BevelInset = Sunken
        InsetThin = SunkenOuter
        Outset = Raised
        OutsetDouble = Raised
        BevelRaisedFixed = Raised
        RaisedInset = RaisedInner
    End Enum
    Private _OuterBorderStyle As PanelBorderStyle = PanelBorderStyle.Raised
    Public Property OuterBorderStyle() As PanelBorderStyle
        Get
            Return _OuterBorderStyle
        End Get
        Set(ByVal Value As PanelBorderStyle)
            _OuterBorderStyle = Value
            Me.Refresh()
        End Set
    End Property
    Private _InnerBorderStyle As PanelBorderStyle = PanelBorderStyle.Etched
    Public Property InnerBorderStyle() As PanelBorderStyle
        Get
            Return _InnerBorderStyle
        End Get
        Set(ByVal Value As PanelBorderStyle)
            _InnerBorderStyle = Value
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Pixels moved in from every side for the inner border, so that border's rectangle is smaller
    ''' by twice this value in each dimension.
    ''' </summary>
    Private _InnerBorderInsetSize As Integer = 8
    Public Property InnerBorderInsetSize() As Integer
        Get
            Return _InnerBorderInsetSize
        End Get
        Set(ByVal Value As Integer)
            _InnerBorderInsetSize = Value
            Me.Refresh()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' ResizeRedraw makes any resize invalidate the whole surface; without it only newly exposed
    ''' areas would be repainted and the old border lines would stay on screen.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.ResizeRedraw = True
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' The borders are drawn first; the base OnPaint then raises the Paint event for its handlers.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Built from Size rather than ClientRectangle, so the outer border sits on the control's
        ' outermost pixels. Example: a 200 x 100 panel with inset 8 draws the outer border at
        ' (0,0,200,100) and the inner one at (8,8,184,84).
        Dim borderRect As New Rectangle(0, 0, Me.Size.Width, Me.Size.Height)
        If Me._OuterBorderStyle <> PanelBorderStyle.None Then
            ControlPaint.DrawBorder3D(e.Graphics, borderRect, PanelStyleTo3DStyle(_OuterBorderStyle))
        End If
        ' The inner border is inset from the full rectangle whether or not the outer one is drawn.
        If Me._InnerBorderStyle <> PanelBorderStyle.None Then
            borderRect.Inflate(-_InnerBorderInsetSize, -_InnerBorderInsetSize)
            ControlPaint.DrawBorder3D(e.Graphics, borderRect, PanelStyleTo3DStyle(_InnerBorderStyle))
        End If
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' Callers skip None before calling, so the -1 case is reached only by direct calls.
    ''' </summary>
    Private Function PanelStyleTo3DStyle(ByVal PanelBorderStyle As PanelBorderStyle) As Border3DStyle
        Dim borderStyle As Border3DStyle
        Select Case PanelBorderStyle
            Case AlsazoPanel.PanelBorderStyle.None : Return CType(-1, Border3DStyle)
            Case AlsazoPanel.PanelBorderStyle.Flat : borderStyle = Border3DStyle.Flat
            Case AlsazoPanel.PanelBorderStyle.Bump : borderStyle = Border3DStyle.Bump
            Case AlsazoPanel.PanelBorderStyle.Etched : borderStyle = Border3DStyle.Etched
            Case AlsazoPanel.PanelBorderStyle.Raised : borderStyle = Border3DStyle.Raised
            Case AlsazoPanel.PanelBorderStyle.RaisedInner : borderStyle = Border3DStyle.RaisedInner
            Case AlsazoPanel.PanelBorderStyle.RaisedOuter : borderStyle = Border3DStyle.RaisedOuter
            Case AlsazoPanel.PanelBorderStyle.Sunken : borderStyle = Border3DStyle.Sunken
            Case AlsazoPanel.PanelBorderStyle.SunkenInner : borderStyle = Border3DStyle.SunkenInner
            Case AlsazoPanel.PanelBorderStyle.SunkenOuter : borderStyle = Border3DStyle.SunkenOuter
        End Select
        Return borderStyle
    End Function

End Class
End Namespace
