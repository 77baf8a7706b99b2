' Carries the panel that PanelManagerForm reports in its PanelActivated event.
Option Compare Text

Public Class PanelEventArgs
    Inherits System.EventArgs
    Public ReadOnly Panel As PanelBase
    Public Sub New(ByVal Panel As PanelBase)
        Me.Panel = Panel
    End Sub
End Class
