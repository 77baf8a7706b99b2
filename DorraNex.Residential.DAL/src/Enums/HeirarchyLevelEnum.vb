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
    ' The names DorraNex.Residential SelectedNarrativesDialog and DorraNex.Residential.Desktop LibraryMoveCopy use for the same levels.
    Section_2 = Section
    Category_3 = Category
    Component_4 = Component
    Narrative_5 = Narrative
    ComponentLevel = Component
End Enum
End Namespace
