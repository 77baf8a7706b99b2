' Contracts for items that report their own height, and for objects copied to and from data rows.
Namespace Interfaces
    Public Interface IMeasuredItem
        Function MeasureItem(ByVal ItemHeight As Integer) As Integer
    End Interface

    Public Interface IReadWriteRowValues

        Sub ReadFrom(ByVal SourceRow As DataRow)
        Function WriteTo(ByVal TargetRow As DataRow) As Boolean

    End Interface
End Namespace
