' Declares a library as a row-based item with editable notes.
Imports DorraNex.Common.Enums
Imports BriroZo.Enums

Namespace Interfaces
    Public Interface ILibrary
        Inherits IRowBasedItem

        Property Notes() As String
    End Interface
End Namespace
