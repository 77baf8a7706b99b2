Option Explicit On

Imports System.Data

' The old top-level class Data clashed with the namespace BriroZo.Data (BriroZo.Data.Inspectors, BriroZo.Data.Migrations): its two files are now
' modules of that namespace, so callers still name BriroZo.Data.MoveRow and Imports BriroZo.Data.
Namespace Data
Public Module DataRows

#Region "Public Shared Methods"

	''' <summary>
	''' Positions are zero-based and are converted with CInt, so values beyond the Integer range
	''' throw. Returns the target position.
	''' </summary>
	Public Function MoveRow(ByVal Table As DataTable, ByVal FromRowPos As Long, ByVal ToRowPos As Long, _
	Optional ByVal AcceptChanges As Boolean = True) As Integer

		' Check if positions are identical
		If FromRowPos = ToRowPos Then Return CInt(ToRowPos)

		' Retrieve [RowToMove] from table
		Dim RowToMove As DataRow = Table.Rows(CInt(FromRowPos))

		' Call alternate overload of this method to perform the move operation
		Return MoveRow(RowToMove, ToRowPos, AcceptChanges)

	End Function

	Public Function MoveRow(ByVal RowToMove As DataRow, ByVal ToRowPos As Long, _
	Optional ByVal AcceptChanges As Boolean = True) As Integer

		SafeRemoveRow(RowToMove)
		' ToRowPos refers to the table after the removal. Example: moving row 1 to position 3 in a
		' five-row table inserts into four rows, and the row ends at index 3.
		RowToMove.Table.Rows.InsertAt(RowToMove, CInt(ToRowPos))
		' Without AcceptChanges the reinserted row keeps the Added state.
		If AcceptChanges Then RowToMove.Table.AcceptChanges()

		Return CInt(ToRowPos)

	End Function

	Public Function SwapRows(ByVal Table As DataTable, ByVal RowA As Long, ByVal RowB As Long, _
	Optional ByVal AcceptChanges As Boolean = True) As Integer

		' Check if positions are identical
		If RowA = RowB Then Return CInt(RowA)

		' Ensure layout of [RowA] and [RowB] is not an issue
		Dim FromFirstToLast As Boolean = False
		Dim tmpInt As Integer

		' Ordering RowA below RowB lets the lower slot be filled first. Example: swapping 1 and 3
		' in rows 0..4 leaves 0,2,4, then inserting B at 1 and A at 3 gives 0,B,2,A,4.
		If RowA > RowB Then
			tmpInt = CInt(RowA)
			RowA = RowB
			RowB = tmpInt
			FromFirstToLast = True
		End If

		With Table.Rows

			Dim tmpRowA As DataRow = .Item(CInt(RowA))
			Dim tmpRowB As DataRow = .Item(CInt(RowB))

			' Remove [tmpRowA] and [tmpRowB] temporarily
			SafeRemoveRow(tmpRowA)
			SafeRemoveRow(tmpRowB)

			' Re-insert each row at opposing row positions
			.InsertAt(tmpRowB, CInt(RowA))
			.InsertAt(tmpRowA, CInt(RowB))

		End With
		If AcceptChanges Then Table.AcceptChanges()

		' Always returns the position the caller passed as RowB, which now holds the row that came
		' from RowA.
		Return CInt(IIf(FromFirstToLast, RowA, RowB))

	End Function

	Public Function SafeRemoveRow(ByRef RowToRemove As DataRow) As DataRow

		' Remove [RowToRemove] from its associated DataTable without losing changes
		Dim TempCols() As Object = RowToRemove.ItemArray
		RowToRemove.Table.Rows.Remove(RowToRemove)
		RowToRemove.ItemArray = TempCols
		Return RowToRemove

	End Function

	Public Function IsInRowRange(ByVal Table As DataTable, ByVal Row As Integer) As Boolean

		' Check if the specified Row pointer is within a valid range for the provided DataTable
		Return (Not (Row < 0 OrElse Row >= Table.Rows.Count))

	End Function

	Public Function FindRowIndexByField(ByVal DataTable As DataTable, _
	ByVal FieldName As String, ByVal Value As String) As Integer

		' Returns the first matching index, or -1 when nothing matches.
		For Idx As Integer = 0 To DataTable.Rows.Count - 1
			If Not IsDBNull(DataTable.Rows(Idx)(FieldName)) AndAlso DataTable.Rows(Idx)(FieldName) = Value Then Return Idx
		Next

		Return -1

	End Function

	Public Function FindRowByField(ByVal DataTable As DataTable, _
	 ByVal FieldName As String, ByVal Value As String) As DataRow

		Dim RowPos As Integer = FindRowIndexByField(DataTable, FieldName, Value)

		If RowPos > -1 Then Return DataTable.Rows(RowPos)
		Return Nothing

	End Function

	Public Sub AssignDefaultsToNullFields(ByVal T As DataTable)
		Dim tmpRow As DataRow
		For Each tmpRow In T.Rows
			AssignDefaultsToNullFields(tmpRow)
		Next
	End Sub

	Public Sub AssignDefaultsToNullFields(ByVal R As DataRow)

		For Cell As Integer = 0 To R.Table.Columns.Count - 1
			' Only DBNull cells are replaced. A column without a DefaultValue leaves them DBNull.
			If R(Cell) Is DBNull.Value Then R(Cell) = R.Table.Columns(Cell).DefaultValue
		Next

	End Sub

	Public Function InitFirstRow(ByVal T As DataTable) As DataRow

		' You pass a table to this procedure before binding it to a form to the [DefaultValue] of all columns
		' are initialized to all fields in just the first row (then accepts changes in the table).

		With T

			' If no rows exist in the DataTable, then add one!
			If .Rows.Count = 0 Then .Rows.Add(.NewRow)
			AssignDefaultsToNullFields(.Rows(0))
			Return .Rows(0)

		End With

	End Function

#End Region

End Module
End Namespace
