' Wraps one report control, fixed at construction, together with padding amounts before and after
' it. Visible reads and writes the wrapped control's own visibility, so hiding the entry hides the
' control itself.
Imports System.Runtime.CompilerServices

Imports DD = DataDynamics
Imports DD_AR = DataDynamics.ActiveReports
Imports DD_ARDoc = DataDynamics.ActiveReports.Document

Public Class StackInfo
    Public ReadOnly Control As DD_AR.ARControl
    Public PaddingBefore As Single = 0.0!
    Public PaddingAfter As Single = 0.0!

    Public Sub New(ByVal Control As DD_AR.ARControl, Optional ByVal PaddingBefore As Single = 0.0!, Optional ByVal PaddingAfter As Single = 0.0!)
        Me.Control = Control
        Me.PaddingBefore = PaddingBefore
        Me.PaddingAfter = PaddingAfter
    End Sub

    Public Property Visible() As Boolean
        Get
            Return Me.Control.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.Control.Visible = Value
        End Set
    End Property
End Class
