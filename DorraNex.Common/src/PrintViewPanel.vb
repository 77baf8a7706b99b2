''' <summary>
''' A panel type derived from MDIPanel, with no members of its own.
''' </summary>
Public Class PrintViewPanel
    Inherits MDIPanels.MDIPanel
End Class
