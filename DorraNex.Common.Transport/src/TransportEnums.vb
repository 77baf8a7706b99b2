''' <summary>
''' Explicit numbers keep each value fixed if members are reordered.
''' </summary>
Public Enum ImportActionEnum
    InsertNew = 0
    InsertNew_Rename = 1
    InsertNew_Delete = 2
    Merge_AddAndUpdateOnly = 3
    Merge_AddUpdateDelete = 4
    ' The names the transport classes (DorraNex.Residential.Transport) test: the restore dialog's choices under them.
    ImportAsCopy = InsertNew
    Rename = InsertNew_Rename
    Modify = Merge_AddAndUpdateOnly
    Replace = Merge_AddUpdateDelete
    Copy = 5
    NewCopy = 6
    Append = 7
    UpdateNoSpaceCheck = 8
End Enum

Public Enum ImportTypeEnum
    Libraries = 0
    Inspections = 1
    System = 2
    History = 3
    ' The names the transport classes (DorraNex.Residential.Transport) and their callers (DorraNex.Residential.Desktop) use.
    Library = Libraries
    R5 = Libraries
    Inspection = Inspections
    InspectionImport = Inspections
    SystemComponent = System
    SystemFiles = System
    SystemTypes = System
End Enum
