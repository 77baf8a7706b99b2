''' <summary>
''' What to restore and how: the name in the backup file, the name to restore it under, and
''' the type and action. A default value (OldName and NewName both Nothing) means nothing to
''' restore.
''' </summary>
Public Structure ImportInfo
    Public OldName As String
    Public NewName As String
    Public ImportType As ImportTypeEnum
    Public ImportAction As ImportActionEnum

    ''' <summary>
    ''' A name that is not in the database yet: inserted as it stands in the file.
    ''' </summary>
    Public Sub InitInsertNew(ByVal name As String, ByVal type As ImportTypeEnum)
        OldName = name
        NewName = Nothing
        ImportType = type
        ImportAction = ImportActionEnum.InsertNew
    End Sub
End Structure
