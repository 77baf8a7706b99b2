' Styles tool strips through shared renderers. One helper only squares the corners; the other also
' gives the strip a fixed 21-pixel height, a gradient background and fixed item sizes.
' ControlToolstripRenderer builds on SquaredToolStripRenderer, and each hands out one instance
' shared by every strip styled this way.
Option Compare Text
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic

Namespace Utils.UI
    Public Class Toolbars

        Private Sub New()

        End Sub

        Public Shared Sub MakeControlToolbar(ByVal T As ToolStrip)

            With T

                .Renderer = ControlToolstripRenderer.GetInstance
                .AutoSize = False
                .Margin = New Padding(0, 0, 0, 0)
                .Padding = New Padding(0, 1, 0, 0)
                ' AutoSize is turned off above so that this fixed height holds.
                .Height = 21

            End With

            For Each C As ToolStripItem In T.Items
                With C

                    .AutoSize = False

                    ' The first true case wins. Any item not shown as image only gets just the
                    ' 18-pixel height, whatever its type. Image-only buttons become 20 by 18,
                    ' drop-down buttons 29 by 18, split buttons keep their width, and other item
                    ' types keep their size.
                    Select Case True

                        Case .DisplayStyle <> ToolStripItemDisplayStyle.Image
                            .Height = 18
                        Case TypeOf C Is ToolStripButton
                            .Size = New Size(20, 18)
                        Case TypeOf C Is ToolStripDropDownButton
                            .Size = New Size(29, 18)
                        Case TypeOf C Is ToolStripSplitButton
                            .Size = New Size(C.Size.Width, 18)
                        Case TypeOf C Is ToolStripSeparator
                            ' Separators are 20 high, two pixels taller than the items, with a
                            ' 2-pixel right margin.
                            .Size = New Size(4, 20)
                            .Margin = New Padding(0, 0, 2, 0)

                    End Select

                End With
            Next

        End Sub

        Public Shared Sub RemoveRoundedCorners(ByVal T As ToolStrip)
            T.Renderer = SquaredToolStripRenderer.GetInstance
        End Sub

        Public Class SquaredToolStripRenderer
            Inherits ToolStripProfessionalRenderer

#Region " Singleton "

            Public Shared Function GetInstance() As SquaredToolStripRenderer
                ' The Static local is created on the first call and returned after that; the
                ' public constructors still allow separate instances.
                Static MyObject As New SquaredToolStripRenderer
                Return MyObject
            End Function

#End Region

            Public Sub New()
                MyBase.New()
                ' Turning RoundedEdges off squares the strip's corners.
                RoundedEdges = False
            End Sub

            Public Sub New(ByVal ColorTable As ProfessionalColorTable)
                MyBase.New(ColorTable)
                RoundedEdges = False
            End Sub

        End Class

        Public Class ControlToolstripRenderer

            Inherits SquaredToolStripRenderer

#Region " Singleton "
            Public Shared Function GetInstance() As ControlToolstripRenderer
                Static MyObject As New ControlToolstripRenderer
                Return MyObject
            End Function
#End Region

            Protected Overrides Sub OnRenderToolStripBackground(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)

                Dim bounds As Rectangle = e.ToolStrip.ClientRectangle
                Dim gradientBounds As Rectangle = bounds
                ' Doubling the brush height means the strip shows only the top half of the
                ' gradient, so a 21-pixel strip runs from ControlLightLight to about midway toward
                ' ControlDark.
                gradientBounds.Height *= 2
                Using brush As New Drawing2D.LinearGradientBrush(gradientBounds, SystemColors.ControlLightLight, SystemColors.ControlDark, Drawing2D.LinearGradientMode.Vertical)
                    e.Graphics.FillRectangle(brush, bounds)
                End Using

                ' A one-pixel line marks one edge: the top for a bottom-docked strip, the bottom
                ' for a top-docked one. Other docks get no line.
                Select Case e.ToolStrip.Dock
                    Case System.Windows.Forms.DockStyle.Bottom
                        Using outline As Pen = New Pen(SystemColors.Control, 0)
                            e.Graphics.DrawLine(outline, 0, 0, bounds.Width, 0)
                        End Using
                    Case System.Windows.Forms.DockStyle.Top
                        Using outline As Pen = New Pen(SystemColors.ControlDark, 0)
                            e.Graphics.DrawLine(outline, 0, bounds.Height - 1, bounds.Width, bounds.Height - 1)
                        End Using
                End Select

            End Sub

            ''' <summary>
            ''' The empty override removes the border the base renderer would draw.
            ''' </summary>
            Protected Overrides Sub OnRenderToolStripBorder(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
            End Sub

        End Class


    End Class
End Namespace
