''' <summary>
''' Flags that modify the merge behavior of the set operation with xml.
''' </summary>
''' <remarks></remarks>
<Flags()> _
<CLSCompliant(True)> _
Public Enum SetXMLFlags
    ''' <summary>
    ''' Default SetXML behavior: when setting from XML overwrite what's there
    ''' </summary>
    ''' <remarks></remarks>
    Overwrite

    ''' <summary>
    ''' Merge items as precedence into this item rather than overwriting.
    ''' </summary>
    ''' <remarks></remarks>
    Merge

    ''' <summary>
    ''' Merge items as defaults into this item rather than overwriting.
    ''' </summary>
    ''' <remarks></remarks>
    MergeAsDefaults = Merge Or &H2
End Enum
