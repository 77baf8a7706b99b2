' Static helpers for DataTables and DataRows: moving and removing rows without losing their field
' values, finding rows by a field value, filling null fields with column defaults, setting column
' XML mappings, and turning a column or a row into strings. The move methods rely on RemoveRow,
' which copies a row's values before removing it and writes them back afterwards, so the same row
' object can be put back with InsertAt. AssignDefaultsToNullFields and FindRowByUniqueCol skip
' rows marked Deleted, because reading a field of such a row throws. Under this file's Option
' Compare Text, late-bound string equality ignores case.
Option Compare Text

Imports System.Data.SqlClient


Namespace Utils
Public Class Data
    ''' <summary>
    ''' The private constructor stops the class from being instantiated, since every member is
    ''' shared.
    ''' </summary>
    Private Sub New()
        MyBase.New()
    End Sub

    Public Shared Sub MoveRow(ByRef Row As DataRow, ByVal ToPos As Integer)
        With Row
            ' Only a row that belongs to a table has a position, so deleted and detached rows are
            ' rejected before anything is changed.
            Select Case .RowState
                Case DataRowState.Deleted
                    Throw New InvalidOperationException("The specified row is marked as deleted")

                Case DataRowState.Detached
                    Throw New InvalidOperationException("The specified row is detached")

            End Select

            With .Table
                ' The check uses the row count before the removal, so the largest accepted ToPos
                ' equals the count after the removal, which InsertAt treats as appending at the
                ' end.
                If ToPos < 0 OrElse ToPos >= .Rows.Count Then Throw New IndexOutOfRangeException("Invalid ToPos Specified")

                RemoveRow(Row)
                ' InsertAt puts the same row object back in the Added state; unlike the Long
                ' overloads, this one never calls AcceptChanges.
                .Rows.InsertAt(Row, ToPos)
            End With

        End With
    End Sub

    ' MoveRow with AcceptChanges and FindRow(Index)ByField come from the old top-level class Data
    ' (DataSet.vb, out of the build), for its callers in DorraNex.Commercial.Controls, DorraNex.Common.Controls, DorraNex.Commercial, DorraNex.Commercial.Printing, DorraNex.Common and BriroZo.Controls.

    Public Shared Function MoveRow(ByVal Table As DataTable, ByVal FromRowPos As Long, ByVal ToRowPos As Long, Optional ByVal AcceptChanges As Boolean = True) As Integer
        ' When the positions are equal the method returns at once, so the row is not removed or
        ' reinserted and AcceptChanges is not called. CInt throws OverflowException for positions
        ' outside the Integer range.
        If FromRowPos = ToRowPos Then Return CInt(ToRowPos)
        Return MoveRow(Table.Rows(CInt(FromRowPos)), ToRowPos, AcceptChanges)
    End Function

    ''' <summary>
    ''' ToRowPos refers to the table after the removal. Example: moving row 1 to position 3 in a
    ''' five-row table inserts into four rows, and the row ends at index 3. Without AcceptChanges
    ''' the reinserted row keeps the Added state.
    ''' </summary>
    Public Shared Function MoveRow(ByVal RowToMove As DataRow, ByVal ToRowPos As Long, Optional ByVal AcceptChanges As Boolean = True) As Integer
        Dim Table As DataTable = RowToMove.Table
        RemoveRow(RowToMove, True)
        Table.Rows.InsertAt(RowToMove, CInt(ToRowPos))
        ' AcceptChanges commits every pending change in the whole table, not only the move, so
        ' edits to other rows lose their modified state too.
        If AcceptChanges Then Table.AcceptChanges()
        Return CInt(ToRowPos)
    End Function

    ''' <summary>
    ''' Returns the first matching index, or -1 when nothing matches. Values are compared as under
    ''' Option Compare Binary, as the old Data did: keys and names match case-sensitively.
    ''' </summary>
    Public Shared Function FindRowIndexByField(ByVal DataTable As DataTable, ByVal FieldName As String, ByVal Value As String) As Integer
        For Idx As Integer = 0 To DataTable.Rows.Count - 1
            If Not IsDBNull(DataTable.Rows(Idx)(FieldName)) AndAlso Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(DataTable.Rows(Idx)(FieldName), Value, False) Then Return Idx
        Next
        Return -1
    End Function

    Public Shared Function FindRowByField(ByVal DataTable As DataTable, ByVal FieldName As String, ByVal Value As String) As DataRow
        Dim RowPos As Integer = FindRowIndexByField(DataTable, FieldName, Value)
        ' When no row matches, the index is -1 and Nothing is returned.
        If RowPos > -1 Then Return DataTable.Rows(RowPos)
        Return Nothing
    End Function

    Public Shared Sub RemoveRow(ByVal Row As DataRow)
        RemoveRow(Row, True)
    End Sub

    Public Shared Sub RemoveRow(ByVal Row As DataRow, ByVal PersistFields As Boolean)
        With Row.Table
            If PersistFields Then
                ' Rows.Remove throws away the row's values, so they are copied first and written
                ' back onto the now detached row, which can then be reinserted with its data.
                Dim Fields() As Object = Row.ItemArray

                .Rows.Remove(Row)
                Row.ItemArray = Fields
            Else
                .Rows.Remove(Row)
            End If
        End With
    End Sub

    Public Shared Sub AssignDefaultsToNullFields(ByVal T As DataTable)
        Dim R As DataRow

        For Each r In T.Rows
            ' Reading the fields of a Deleted row throws, so those rows are left as they are.
            If r.RowState <> DataRowState.Deleted Then AssignDefaultsToNullFields(r)

        Next
    End Sub

    Public Shared Sub AssignDefaultsToNullFields(ByVal R As DataRow)
        Dim C As DataColumn

        For Each c In R.Table.Columns
            If R(c) Is DBNull.Value Then
                ' A column with no default has DBNull as its DefaultValue, so its null fields stay
                ' null.
                R(c) = c.DefaultValue

            End If

        Next
    End Sub

    Public Shared Sub AppendSelfReferencingColumn(ByVal Table As DataTable)
        AppendSelfReferencingColumn(Table, "DataRow")
    End Sub

    Public Shared Sub AppendSelfReferencingColumn(ByVal Table As DataTable, ByVal FieldName As String)
        Dim R As DataRow

        With Table
            If Not .Columns.Contains(FieldName) Then
                ' The new column holds DataRow references and is hidden from XML output; an
                ' existing column with that name is reused without checking its type.
                .Columns.Add(FieldName, GetType(DataRow)).ColumnMapping = MappingType.Hidden

            End If

            For Each r In .Rows
                ' Each row stores a reference to itself; rows added after this call are not filled
                ' in.
                r(FieldName) = r

            Next

        End With
    End Sub

    Public Shared Sub SetColumnMappings(ByVal mapping As MappingType, ByVal ParamArray Tables As DataTable())
        Dim T As DataTable
        Dim C As DataColumn
        For Each t In Tables
            For Each c In t.Columns
                c.ColumnMapping = mapping

            Next

        Next
    End Sub

    Public Shared Sub SetColumnMappings(ByVal mapping As MappingType, ByVal Columns As DataColumn())
        For Each C As DataColumn In Columns
            C.ColumnMapping = mapping

        Next
    End Sub

    Public Shared Function FieldToStringArray(ByVal t As DataTable, ByVal Field As String) As Specialized.StringCollection
        Dim Output As Specialized.StringCollection = New Specialized.StringCollection
        Dim R As DataRow

        For Each r In t.Rows
            ' CStr throws on a DBNull field, so the column must contain no nulls.
            Output.Add(CStr(r(Field)))

        Next

        Return Output
    End Function

    Public Shared Function ConcatFieldValsToString(ByVal dt As DataTable, _
                                                   ByVal FieldToConcat As String, _
                                                   Optional ByVal Delimiter As String = ",") As String
        Dim R As DataRow
        Dim SB As System.Text.StringBuilder = New System.Text.StringBuilder

        With SB
            For Each r In dt.Rows
                .Append(r(FieldToConcat) & Delimiter)

            Next

            ' Each value is followed by the delimiter, so the last delimiter is cut off: values A
            ' and B with "," build "A,B," and return "A,B". An empty table leaves the builder
            ' empty and falls through to String.Empty.
            If .Length > 0 Then Return .ToString(0, .Length - Len(Delimiter))
        End With

        Return String.Empty
    End Function

    Public Shared Sub InitFirstRow(ByVal ParamArray Tables As DataTable())
        Dim T As DataTable
        For Each t In Tables
            InitFirstRow(t)

        Next
    End Sub

    Public Shared Function InitFirstRow(ByVal T As DataTable) As DataRow
        With T
            ' An empty table gets one new row so that row 0 exists; an existing first row is kept,
            ' and only its null fields are filled.
            If .Rows.Count = 0 Then .Rows.Add(.NewRow)
            AssignDefaultsToNullFields(.Rows.Item(0))

            Return .Rows.Item(0)
        End With
    End Function

    Public Shared Function DataRowToString(ByVal R As DataRow) As String
        Dim SB As System.Text.StringBuilder = New System.Text.StringBuilder

        For Ctr As Integer = 0 To R.Table.Columns.Count - 1
            ' Writes one line per column; for example, a Qty column holding 5 gives "Qty = 5".
            SB.AppendLine(String.Format("{0} = {1}", R.Table.Columns.Item(Ctr).ColumnName, R.Item(Ctr).ToString))
        Next

        Return SB.ToString
    End Function

    ''' <summary>
    ''' DebuggerHidden keeps the debugger from stepping into this method.
    ''' </summary>
    <DebuggerHidden()> _
    Public Shared Function FindRowByUniqueCol(ByVal t As DataTable, ByVal ColName As String, ByVal value As Object) As DataRow
        Dim C As DataColumn = t.Columns.Item(ColName)

        ' Columns.Item returns Nothing for an unknown name, and that case is reported as an
        ' ArgumentException.
        If c Is Nothing Then
            Throw New ArgumentException("Invalid ColName")

        Else
            Return FindRowByUniqueCol(c, value)

        End If

    End Function

    <DebuggerHidden()> _
    Public Shared Function FindRowByUniqueCol(ByVal c As DataColumn, ByVal Value As Object) As DataRow
        ' Only a unique column is accepted, so at most one non-deleted row can match, and the
        ' first one found is returned.
        If Not c.Unique Then Throw New ArgumentException("The specified column is not unique")

        For Each r As DataRow In c.Table.Rows
            If r.RowState <> DataRowState.Deleted Then
                ' Under Option Compare Text the late-bound = ignores case for strings, so "abc"
                ' finds "ABC" here but not in FindRowIndexByField. Null fields never match.
                If r(c) IsNot DBNull.Value AndAlso r(c) = Value Then
                    Return r

                End If

            End If

        Next

        Return Nothing
    End Function


End Class
End Namespace
