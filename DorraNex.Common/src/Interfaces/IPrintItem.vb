Namespace Interfaces
    <System.CLSCompliant(True)> _
    Public Interface IPrintItem
        ReadOnly Property DisplayName() As String
        ReadOnly Property DisplaySubOrder() As Integer '(not persisted)  To provide a better sort order.
        ''' <summary>
        ''' As in IRowBasedItem, implementers bind ToString through an explicit Implements clause.
        ''' </summary>
        Function ToString() As String
    End Interface
End Namespace
