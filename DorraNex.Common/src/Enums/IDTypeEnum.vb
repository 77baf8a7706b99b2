Option Strict On
Option Explicit On
Option Infer Off


Namespace Enums
    <System.CLSCompliant(True)> _
    Public Enum IDTypeEnum
        ''' <summary>
        ''' Parent is 0, so an uninitialised value reads as Parent.
        ''' </summary>
        Parent
        Sibling
        ' Other names the callers use: the ID given is the owner's (Parent) or the item's own (Sibling).
        ParentID = Parent
        InspectionID = Parent
        Inspection = Parent
        ID = Sibling
        DBId = Sibling
        Old = Sibling
        IVTemp = Sibling
    End Enum

End Namespace
