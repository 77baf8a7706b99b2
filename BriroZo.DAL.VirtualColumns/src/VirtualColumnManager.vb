#Region " Imports "

Imports System.Data
Imports System.Collections.ObjectModel

#End Region 'Imports

''' <summary>
''' Keeps the XML column and the managed columns of every row of Table in step, both ways. The
''' handlers are attached here and never detached, so the manager stays active for as long as
''' the table is alive.
''' </summary>
Public Class VirtualColumnManager

    Public ReadOnly XMLDataCol As DataColumn

#Region " Constants "

    ''' <summary>
    ''' Error code resulting from searching for a value in a collection where
    ''' the value is not found in the collection
    ''' </summary>
    Const NOTFOUND As Integer = -1

#End Region 'Constants

#Region " Fields "

    ''' <summary>
    ''' Array of DataColumns managed for each <c>DataRow</c>
    ''' </summary>
    Public ReadOnly ManagedColumnArray As DataColumn()

    ''' <summary>
    ''' Read-only collection of DataColumns managed for each <c>DataRow</c>
    ''' </summary>
    Public ReadOnly ManagedColumns As ReadOnlyCollection(Of DataColumn)

    ''' <summary>
    ''' Manages the table with the data rows
    ''' </summary>
    Public ReadOnly Table As DataTable

    ''' <summary>
    ''' List of <c>DataRows</c> whose event processing is to be
    ''' ignored this module only.
    ''' </summary>
    ''' <remarks>
    ''' Useful for when updating the XML column from within
    ''' its <c>ColumnChanged</c> event handlers
    ''' </remarks>
    Private ReadOnly IgnoredRows As New List(Of DataRow)

#End Region 'Fields

#Region " Constructors "

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="Table">Table to manage</param>
    ''' <param name="XMLDataCol">The <c>DataColumn</c> containing the XML data</param>
    ''' <param name="ManagedColumns">The <c>DataColumn</c>s to be handled by this manager</param>
    Public Sub New(ByVal Table As DataTable, _
                    ByVal XMLDataCol As DataColumn, _
                    ByVal ParamArray ManagedColumns As DataColumn())

        'Set reference to Managed Table
        Me.Table = Table

        'Hook to Table Column and Row Changed events
        With Table
            AddHandler .ColumnChanged, AddressOf Table_ColumnChanged
            AddHandler .RowChanged, AddressOf Table_RowChanged
            AddHandler .RowDeleted, AddressOf Table_RowDeleted
            AddHandler .TableCleared, AddressOf Table_Cleared
        End With

        Me.XMLDataCol = XMLDataCol

        Me.ManagedColumnArray = ManagedColumns

        Me.ManagedColumns = Array.AsReadOnly(ManagedColumnArray)

    End Sub

#End Region 'Constructors

#Region " Event Handlers "

    ''' <summary>
    ''' When a masked column change occurs, updates <c>XMLDataCol</c>. If <c>XMLDataCol</c>
    ''' changes, updates all masked columns according to the new data.
    ''' </summary>
    ''' <param name="sender">Ignored</param>
    ''' <param name="e">Information about the Column change</param>
    Private Sub Table_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)

        'If working with a detached row
        If e.Row.RowState = DataRowState.Detached Then Exit Sub

        ' Rewriting the managed columns fires ColumnChanged again for each one.
        ' ResetVirtualColumns puts the row in IgnoredRows first, so those events do not write
        ' back into the XML.
        If e.Column Is Me.XMLDataCol Then

            ResetVirtualColumns(e.Row)

        ElseIf ManagedColumns.Contains(e.Column) Then

            ' Only the changed column's entry is rewritten. The entries for the other columns
            ' stay as they are in the XML.
            Me.UpdateXMLDataCol(e.Row, e.Column)

        End If

    End Sub

    Private Sub Table_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)

        ' Only newly added rows are synced here. A row without XML (null, or blank as a typed
        ' table's empty default leaves it) gets its XML built from its columns; otherwise its
        ' columns are filled from the XML it came with.
        If Not e.Action = DataRowAction.Add Then Exit Sub

        If SafeString(e.Row.Item(Me.XMLDataCol)) Is Nothing Then

            Me.UpdateXMLDataCol(e.Row)

        Else

            Me.ResetVirtualColumns(e.Row)

        End If

    End Sub

    Private Sub Table_RowDeleted(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)

        ' Clears any suspension, so the deleted row is not left in the list.
        If IgnoredRows.Contains(e.Row) Then IgnoredRows.Remove(e.Row)

        ' Rows whose Default version is gone are not written to.
        If e.Row.HasVersion(DataRowVersion.Default) Then
            e.Row.Item(Me.XMLDataCol) = Nothing
        End If

    End Sub

    Private Sub Table_Cleared(ByVal sender As Object, ByVal e As DataTableClearEventArgs)

        Dim r As DataRow

        For Each r In Table.Rows

            If r.HasVersion(DataRowVersion.Default) Then r.Item(Me.XMLDataCol) = Nothing

        Next

        ' Every suspension is dropped along with the rows.
        IgnoredRows.Clear()

    End Sub

#End Region 'Event Handlers

#Region " Methods "

    ''' <summary>
    ''' Safely returns a string from the value of a field or property
    ''' </summary>
    ''' <param name="Value">Value to be transformed into a string result</param>
    ''' <remarks>Value can be of Primitive Type or Reference Type</remarks>
    Private Function SafeString(ByVal Value As Object) As String

        ' DBNull, empty and all-blank values all become Nothing, e.g. "   " gives Nothing.
        ' VirtualFieldManager then starts from an empty root.
        If Value Is DBNull.Value Then Return Nothing

        Dim s As String = Value.ToString.Trim
        If s.Length = 0 Then
            Return Nothing
        End If


        Return s

    End Function

    ''' <summary>
    ''' Suspends the updating of the XML data for the Row brought as parameter
    ''' </summary>
    ''' <param name="Row">Row whose XML updating is to be suspended</param>
    ''' <returns>False if the updating was already suspended</returns>
    Public Function DisableXMLUpdating(ByVal Row As DataRow) As Boolean

        ValidateRow(Row)

        ' A row is listed at most once, so a single EnableXMLUpdating call resumes it.
        If IgnoredRows.Contains(Row) Then Return False

        IgnoredRows.Add(Row)

        Return True

    End Function

    ''' <summary>
    ''' Resuming writes every managed column into the XML, so edits made while suspended are
    ''' carried over. Returns False, and writes nothing, if the row was not suspended.
    ''' </summary>
    Public Function EnableXMLUpdating(ByVal Row As DataRow)

        ValidateRow(Row)

        If IgnoredRows.Contains(Row) Then

            'Stop ignoring this row
            IgnoredRows.Remove(Row)

            'Then update the XML data
            Me.UpdateXMLDataCol(Row)

            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' No ValidateRow here, so a row from another table just gives False.
    ''' </summary>
    Public Function IsXMLUpdatingDisabled(ByVal Row As DataRow) As Boolean
        Return IgnoredRows.Contains(Row)
    End Function

    Private Sub ValidateRow(ByVal Row As DataRow)

        If Row.Table IsNot Table Then Throw New Exception( _
            "Specified row does not belong to the table managed by this TableManager")

    End Sub

    ''' <summary>
    ''' When <c>XMLDataCol</c> changes, read and update all Masked Columns
    ''' </summary>
    ''' <param name="Row">Row to update</param>
    Private Sub ResetVirtualColumns(ByVal Row As DataRow)

        ' Skips suspended rows, as well as rows already being synced further up the call
        ' stack.
        If IgnoredRows.Contains(Row) Then Exit Sub

        'If this method has been invoked it is expected
        'to modify something, so don't waste time if required change
        'is not present in the Row being processed
        If Not Row.HasVersion(DataRowVersion.Default) Then Exit Sub

        'Ignore later events sent from modifications
        'done in this method (wich is the same as saying
        'that an event handle reseting this column cannot
        'work synchronously, since it will not be firing
        'an event when inside an event handler
        IgnoredRows.Add(Row)

        'Build an object that will identify virtual column values
        Dim f As New VirtualFieldManager(SafeString(Row.Item(Me.XMLDataCol)))

        'Recreate each specified column
        Dim c As DataColumn
        ' Each assignment fires ColumnChanged. The row is in IgnoredRows, so UpdateXMLDataCol
        ' returns at once instead of rewriting the XML.
        For Each c In ManagedColumns
            Try
                ' A column with no entry in the XML receives its DataColumn.DefaultValue.
                Row.Item(c) = f.Field(c)
            Catch
                ' A value that cannot be assigned is skipped. The column keeps its previous
                ' value and the loop goes on.
                If Diagnostics.Debugger.IsAttached Then Diagnostics.Debugger.Break()
            End Try
        Next

        'Notifications ON
        IgnoredRows.Remove(Row)

    End Sub

    ''' <summary>
    ''' When a masked column change occurs, updates <c>XMLDataCol</c> accordingly
    ''' </summary>
    ''' <param name="Row">Row to update</param>
    ''' <param name="VirtualColumnsToUpdate">One or more columns to change that must be Masked Columns</param>
    Private Sub UpdateXMLDataCol(ByVal Row As DataRow, ByVal ParamArray VirtualColumnsToUpdate As DataColumn())

        ' Setting XMLDataCol below fires ColumnChanged, which calls ResetVirtualColumns. That
        ' call returns early because the row is already listed here.
        If IgnoredRows.Contains(Row) Then Exit Sub

        'If this method has been invoked it is expected
        'to modify something, so don't waste time if required change
        'is not present in the Row being processed
        If Not Row.HasVersion(DataRowVersion.Default) Then Exit Sub

        'Ignore later events sent from modifications
        'done in this routine
        IgnoredRows.Add(Row)
        Try

        'Construct an instance of the tagging module that will
        'be used to identity virtual columns in the table
        Dim f As New VirtualFieldManager(SafeString(Row.Item(Me.XMLDataCol)))

        'Update the XML, adding one Field element for each Tagged column
        Dim c As DataColumn
        ' Entries for columns not listed are left as they are.
        For Each c In VirtualColumnsToUpdate

            ' An unmanaged column throws before the XML column is written.
            If Not ManagedColumns.Contains(c) Then Throw New Exception("Column is not a VirtualColumn")

            ' DBNull or a blank string removes the entry instead of storing it.
            f.Field(c) = Row.Item(c)

        Next

        'Update XML column content based on internal columns, 
        Row.Item(Me.XMLDataCol) = f.XML

        Finally
        IgnoredRows.Remove(Row)
        End Try

    End Sub

    ''' <summary>
    ''' Writes every managed column, which rebuilds all of their entries.
    ''' </summary>
    Public Sub UpdateXMLDataCol(ByVal Row As DataRow)
        UpdateXMLDataCol(Row, Me.ManagedColumnArray)
    End Sub

#End Region 'Methods

End Class
