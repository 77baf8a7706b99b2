Option Strict On
Option Explicit On
Option Infer Off

Namespace Enums
    ''' <summary>
    ''' How a list adds to a collection: by a simple name prompt, or by asking its owner (RequestAdd).
    ''' </summary>
    Public Enum SupportedAddMode
        Simple
        AddSimpleByName = Simple
        RequestAdd
        MultipleNames
        IndependentOnly
        EndAndAtPosition
    End Enum

    ''' <summary>
    ''' How a list edits an item: through its rename mode, or by asking its owner (RequestEdit).
    ''' </summary>
    Public Enum SupportedEditMode
        UseRename
        Rename = UseRename
        RequestEdit
        [Single]
        SingleAndDetail
        IndependentOnly
        All
    End Enum

    Public Enum SupportedRenameMode
        Simple
        RenameSimple = Simple
        RequestRename
    End Enum

    ''' <summary>
    ''' How a list deletes an item: simply, or after a confirmation (RequestDelete).
    ''' </summary>
    Public Enum SupportedDeleteMode
        Simple
        DeleteSimple = Simple
        SimpleDelete = Simple
        RequestDelete
        ConfirmDelete = RequestDelete
        RequireEmpty
        SingleAndDetail
        All
    End Enum
End Namespace
