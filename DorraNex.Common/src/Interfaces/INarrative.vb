' Declares a narrative as a row-based item with editable summary, narrative type, full text and
' notes strings.
Option Strict On
Option Explicit On 


Imports DorraNex.Common.Enums
Imports DorraNex.Common.Objects

Namespace Interfaces
    Public Interface INarrative
        Inherits IRowBasedItem
        Property Summary() As String

        Property NarrativeType As String

        Property FullText() As String

        Property Notes() As String

    End Interface
End Namespace
