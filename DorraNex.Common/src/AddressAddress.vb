''' <summary>
''' Empty class with no members, holding no data or behavior.
''' </summary>
Public Class AddressAddress
End Class
