Imports System.ComponentModel

''' <summary>
''' Tool strip used as the caption bar of a panel or list: a label and a few buttons over a
''' background chosen by HeaderStyle. None draws it as a plain tool strip.
''' </summary>
Public Class HeaderStrip
    Inherits ToolStrip

    Public Enum HeaderStyleEnum
        None
        Header1
        Header2
        Gray
    End Enum

    Private _HeaderStyle As HeaderStyleEnum = HeaderStyleEnum.Header1

    Public Sub New()
        MyBase.New()
        Renderer = New HeaderRenderer
    End Sub

    <DefaultValue(GetType(HeaderStyleEnum), "Header1")> _
    Public Property HeaderStyle() As HeaderStyleEnum
        Get
            Return _HeaderStyle
        End Get
        Set(ByVal Value As HeaderStyleEnum)
            _HeaderStyle = Value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Paints the strip's background from its HeaderStyle: a vertical gradient between the two
    ''' colours of the style, with no rounded corners and no border.
    ''' </summary>
    Private Class HeaderRenderer
        Inherits ToolStripProfessionalRenderer

        Public Sub New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            Dim Top, Bottom As Color
            Select Case CType(e.ToolStrip, HeaderStrip).HeaderStyle
                Case HeaderStyleEnum.Header1
                    Top = SystemColors.GradientActiveCaption : Bottom = SystemColors.ActiveCaption
                Case HeaderStyleEnum.Header2
                    Top = SystemColors.ControlLightLight : Bottom = SystemColors.GradientInactiveCaption
                Case HeaderStyleEnum.Gray
                    Top = SystemColors.ControlLight : Bottom = SystemColors.ControlDark
                Case Else
                    MyBase.OnRenderToolStripBackground(e)
                    Exit Sub
            End Select

            Dim Bounds As Rectangle = e.ToolStrip.ClientRectangle
            If Bounds.Width <= 0 OrElse Bounds.Height <= 0 Then Exit Sub
            Using Brush As New Drawing2D.LinearGradientBrush(Bounds, Top, Bottom, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(Brush, Bounds)
            End Using
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            If CType(e.ToolStrip, HeaderStrip).HeaderStyle = HeaderStyleEnum.None Then MyBase.OnRenderToolStripBorder(e)
        End Sub
    End Class

End Class
