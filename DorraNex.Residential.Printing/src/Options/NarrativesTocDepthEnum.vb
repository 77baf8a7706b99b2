' Lists three narrative table-of-contents depths: section, category, component.
Namespace Options

    Public Enum NarrativesTocDepthEnum
        Section
        Category
        Component
    End Enum

End Namespace
