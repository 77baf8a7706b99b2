Option Strict On
Option Explicit On
Option Infer Off

Namespace Enums
    ''' <summary>
    ''' The word form asked of an item collection's IVTypeName.
    ''' </summary>
    Public Enum IVTypeNameFormatEnum
        Singular
        Plural
        Normal
        NormalCaps
        SingleWordCap
        SingleLCase
        PluralLCase
        NoSpacePlural
        LongYYYPlural
        Ownership
        ItemName
        CollectionName
        Data
    End Enum

    ''' <summary>
    ''' Which tree an item's chain of parents leads to.
    ''' </summary>
    Public Enum ChainTypeEnum
        Uninitialized
        Unknown
        Self
        Library
        Inspection
        ActiveTemplate
    End Enum
End Namespace
