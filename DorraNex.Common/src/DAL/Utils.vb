' Keeps an integer ordering column of a DataTable in sequence and tells whether rows can sync with
' a library. MoveRow and DefragSort skip deleted rows, because reading the values of a deleted
' DataRow throws. The two AllowsLibrarySync overloads chain, the row form first asking the table
' form about the column.
Option Compare Text

Imports System.Data

Namespace DAL
Public Class Utils

#Region " Constants "
  Private Const SortColName As String = "Sort"
#End Region

#Region " Constructors "
  Private Sub New()
    MyBase.New()
  End Sub
#End Region

#Region " Public Methods "
  ''' <summary>
  ''' Shifts every row between the two positions by one toward FromPos and puts the FromPos row at
  ''' ToPos. Moving 2 to 5 gives Dir -1, so 2 becomes 5 and 3, 4, 5 become 2, 3, 4. Moving 5 to 2
  ''' gives Dir +1, so 2, 3, 4 become 3, 4, 5. The first Case wins, so the moved row is never
  ''' shifted as well.
  ''' </summary>
  Public Shared Sub MoveRow(ByVal Table As DataTable, ByVal FromPos As Integer, ByVal ToPos As Integer)
    Dim Dir As Integer = Math.Sign(FromPos - ToPos)
    For Each row As DataRow In Table.Rows
      If row.RowState = DataRowState.Deleted Then Continue For
      Dim Val As Object = row.Item(SortColName)
      Select Case True
        Case Val = FromPos
          row.Item(SortColName) = ToPos

        Case CBool(Val >= FromPos) AndAlso _
           CBool(Val <= ToPos), _
           CBool(Val >= ToPos) AndAlso _
           CBool(Val <= FromPos)
          row.Item(SortColName) += Dir
      End Select
    Next
  End Sub
  ''' <summary>
  ''' Renumbers the live rows 1, 2, 3 and so on in Table.Rows order, not in the current sort order,
  ''' closing gaps that deletes leave.
  ''' </summary>
  Public Shared Sub DefragSort(ByVal Table As DataTable, Optional ByVal SortColName As String = "Sort")
    Dim i As Integer = 0
    For Each row As DataRow In Table.Rows
      If row.RowState <> DataRowState.Deleted Then
        i += 1
        row.Item(SortColName) = i
      End If
    Next
  End Sub
  Public Shared Function AllowsLibrarySync(ByVal Row As DataRow) As Boolean
    Dim result As Boolean = AllowsLibrarySync(Row.Table)
    ' The row's LibraryItem_ID is checked only after the table is known to have the SyncLibrary
    ' column.
    If result Then result = result And Not Row.IsNull("LibraryItem_ID")
    Return result
  End Function
  Public Shared Function AllowsLibrarySync(ByVal Table As DataTable) As Boolean
    Return Table.Columns.Contains("SyncLibrary")
  End Function
#End Region

#Region " Private Methods "
#End Region

End Class
End Namespace
