Imports DorraNex.Residential.R4Imports.Enums
Imports DorraNex.Residential.DAL
Imports DorraNex.Common.Defaults
Imports DorraNex.Residential.Options

Namespace Enums

Public Enum R4SectionFoldersEnum
    Foundation
    Exterior
    Roof
    Plumbing
    Electrical
    Heat
    HeatAC
    Chimney
    Living
    Bedrooms
    Bathrooms
    Common
    Pool
    User1
    User2
    User3
    User4
    User5
    User6
    User7
    User8
    User9
    User10
    User11
End Enum

''' <summary>
''' Ordinals index R4SectionFoldersEnum: 0 to 20 run Foundation to User8, and 21 to 23 are User9 to
''' User11.
''' </summary>
Public Enum R4SectionFoldersPositionsEnum
    FirstR3Folder = 0
    LastR3Folder = 20
    FirstR4Folder = 21
    LastR4Folder = 23
End Enum

''' <summary>
''' The library document kinds the R4 Narratives folder's files go in as (R4LibraryImporter.
''' ProcessDocuments): the same values as DorraNex.Common.Enums.DocumentType, tips as forms.
''' </summary>
Public Enum eDocType
    Tips = DorraNex.Common.Enums.DocumentType.Form
    Contract = DorraNex.Common.Enums.DocumentType.Contract
    Letter = DorraNex.Common.Enums.DocumentType.Letter
End Enum

End Namespace
