Option Compare Text
Option Strict On
Option Explicit On

Namespace Enums
''' <summary>
''' Non-Category and non-Component value to use for Library module, etc.
''' </summary>
Public Enum HeirarchyLevel
    DoesNotApply = -1
    'Library level element has the same value as Inspection and UserForm. Those are the usually used values.
    Library = 0
    ''' <summary>
    ''' These share value zero, so they cannot be told apart at runtime, and ToString may return any
    ''' of their names.
    ''' </summary>
    Inspection = 0
    UserForm = 0
    Contract = 0
    Building = 1
    Unit = 2
    Division = 3
    Section = 4
    Category = 5
    Component = 6
    NarrativeType = 7
    Narrative = 8
    AnnotatedPicture = 9
End Enum
End Namespace
