' Gives the residential application its paths by handing AppPathsBase one fixed folder name.
Option Compare Text

Imports DorraNex.Common

Public Class ResidentialAppPaths
    Inherits AppPathsBase

    Public Sub New()
        MyBase.New("SydeLia\DorraNex Residential")
    End Sub

End Class
