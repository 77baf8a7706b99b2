''' <summary>
''' Requires implementers to expose a read-only group name and DynamicMenuManager reference.
''' </summary>
Public Interface iDynamicItem

    ReadOnly Property GroupName() As String

    ReadOnly Property Manager() As DynamicMenuManager

End Interface
