Namespace Interfaces
    ''' <summary>
    ''' An object kept in one DataRow of its collection; sub-objects (Address, DateRange, phone
    ''' numbers) read and write that row and save through it.
    ''' </summary>
    Public Interface IDataRowItem

        ReadOnly Property DataRow() As System.Data.DataRow

        Property CacheUpdates() As Boolean

        Sub Save(Optional ByVal Force As Boolean = True)

    End Interface
End Namespace
