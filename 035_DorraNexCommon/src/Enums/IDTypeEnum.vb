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
    End Enum

End Namespace
