' Declares an inspection as a row-based item that adds read-only client and client representative
' contact rows, editable notes and a read-only library reference.
Option Strict On
Option Explicit On 

Imports System.ComponentModel

Imports DorraNex.Common.Enums
Imports BriroZo.Enums

Namespace Interfaces
    Public Interface IInspection
        Inherits IRowBasedItem

        ReadOnly Property Client() As Common.DAL.InspectionAccess.InspectionContactsRow
        ReadOnly Property ClientRepresentative() As Common.DAL.InspectionAccess.InspectionContactsRow

        Property Notes() As String

        ReadOnly Property Library() As Interfaces.ILibrary


    End Interface
End Namespace
