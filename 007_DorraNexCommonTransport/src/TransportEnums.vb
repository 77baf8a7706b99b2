''' <summary>
''' Explicit numbers keep each value fixed if members are reordered.
''' </summary>
Public Enum ImportActionEnum
    InsertNew = 0
    InsertNew_Rename = 1
    InsertNew_Delete = 2
    Merge_AddAndUpdateOnly = 3
    Merge_AddUpdateDelete = 4
End Enum

Public Enum ImportTypeEnum
    Libraries = 0
    Inspections = 1
    System = 2
    History = 3
End Enum
