Namespace Enums
<System.CLSCompliant(True)> _
Public Enum HeirarchyLevelEnum
    Library = 1
    ''' <summary>
    ''' Shares value 1 with Library, so ToString cannot distinguish them.
    ''' </summary>
    Inspection = 1
    Section = 2
    Category = 3
    Component = 4
    Narrative = 5
End Enum
End Namespace
