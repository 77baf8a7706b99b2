Option Compare Text
Option Explicit On 
Option Strict On

''' <summary>
''' Hosts full-size panels, one visible on top at a time, and raises PanelActivated whenever the
''' active panel changes.
''' </summary>
Public Class PanelManagerForm
    Inherits System.Windows.Forms.Form
    Public Event PanelActivated(ByVal sender As Object, ByVal e As PanelEventArgs)
    Protected _ActivePanel As PanelBase
    Public Property ActivePanel() As PanelBase
        '**************************************************************************************
        ' ActivePanel Property
        '
        ' Purpose: Set the active panel. Setting this property puts the
        ' active panel on top of the other child controls.
        '
        ' Inputs: NewPanel. The control instance of the panel to take focus.
        ' Outputs: ActivePanel. Getting this property returns which panel
        ' currently has the focus
        ' Calls: Focus method
        '**************************************************************************************
        Get
            Return _ActivePanel
        End Get
        Set(ByVal Value As PanelBase)
            '*********************************************************************************
            ' Purpose: Set a particular panel to become active.
            '
            ' Inputs: NewActivePanel - the panel to make active
            '*********************************************************************************
            If Value Is _ActivePanel Then Return
            Try
                ' Nothing is accepted. It clears the active panel without hiding the previous one,
                ' and the event still fires.
                If Value IsNot Nothing Then
                    With Value
                        ' Docking is applied only on the first add. Later activations reuse the
                        ' panel already in Controls.
                        If Not Me.Controls.Contains(Value) Then
                            .Dock = DockStyle.Fill
                            With .DockPadding
                                .All = 0
                            End With
                            Me.Controls.Add(Value)
                        End If
                        .Visible = True
                        .BringToFront()
                        ' Focus can raise this panel's Enter, whose handler assigns ActivePanel
                        ' again before _ActivePanel is updated.
                        .Focus()
                    End With
                End If
                ' This is stored before raising the event, so handlers reading ActivePanel see the
                ' new panel.
                _ActivePanel = Value
                RaiseEvent PanelActivated(Me, New PanelEventArgs(_ActivePanel))
            Catch
            End Try
        End Set
    End Property
    Public Sub New()

    End Sub

End Class
