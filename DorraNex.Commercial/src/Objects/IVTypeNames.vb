Option Compare Text
Imports DorraNex.Common.Enums

Namespace Objects
    ''' <summary>
    ''' The Commercial collections name their type with Choose(Format, singular, plural, possessive,
    ''' data file name). This maps the common IVTypeNameFormatEnum onto those four positions; Data
    ''' (the .order file's name, as IVBaseItemsCollection asks for it) and NoSpacePlural take the last.
    ''' </summary>
    Friend Module IVTypeNames
        Friend Function TypeNamePosition(ByVal Format As IVTypeNameFormatEnum) As Integer
            Select Case Format
                Case IVTypeNameFormatEnum.Plural, IVTypeNameFormatEnum.PluralLCase, IVTypeNameFormatEnum.LongYYYPlural, IVTypeNameFormatEnum.CollectionName
                    Return 2
                Case IVTypeNameFormatEnum.Ownership
                    Return 3
                Case IVTypeNameFormatEnum.Data, IVTypeNameFormatEnum.NoSpacePlural
                    Return 4
                Case Else
                    Return 1
            End Select
        End Function
    End Module
End Namespace
