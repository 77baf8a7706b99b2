Option Compare Text

Imports BriroZo
Imports BriroZo.Enums
Imports BriroZo.Exceptions
Imports DorraNex.Common.Enums

Namespace DAL.Collections
    ''' <summary>
    ''' Provides the base class from which all DorraNex data collections are derived.
    ''' </summary>
    Public MustInherit Class IVCollectionBase
        Inherits BindingSource


#Region " Nested Classes "
        ''' <summary>
        ''' Tells DataChanged handlers what happened. The code here raises it for Initialized,
        ''' Uninitialized and Cleared.
        ''' </summary>
        Public Class DataChangedEventArgs : Inherits EventArgs
            ''' <summary>
            ''' Type of data change.
            ''' </summary>
            Public ReadOnly DataChangeType As DataChangeTypeEnum

            ''' <summary>
            ''' Creates a new instance of the DataChangedEventArgs class.
            ''' </summary>
            ''' <param name="DataChangeType">Type of data change.</param>
            Public Sub New(ByVal DataChangeType As DataChangeTypeEnum)
                Me.DataChangeType = DataChangeType
            End Sub
        End Class

#End Region

#Region " Constructor "

        ''' <summary>
        ''' Creates a new instance of the collection.
        ''' </summary>
        ''' <param name="SingularTypeName">Singular name.</param>
        ''' <param name="PluralTypeName">Plural name.</param>
        ''' <param name="PosessiveTypeName">Possessive name.</param>
        ''' <param name="DataTypeName">Database data name.</param>
        ''' <param name="TableAdapter">The collection's TableAdapter.</param>
        ''' <param name="DataTable">The underlying DataTable.</param>
        Protected Sub New(ByVal SingularTypeName As String, ByVal PluralTypeName As String, ByVal PosessiveTypeName As String, ByVal DataTypeName As String, ByVal TableAdapter As Object, ByVal DataTable As DataTable)
            prop_SingularTypeName = SingularTypeName
            prop_PluralTypeName = PluralTypeName
            prop_PosessiveTypeName = PosessiveTypeName
            prop_DataTypeName = DataTypeName
            prop_TableAdapter = TableAdapter
            ' The table must not be Nothing: DoPostLoadProcess adds to its ExtendedProperties.
            ' That also throws if the table is already tagged, so a table can belong to only one
            ' collection.
            _DataTable = DataTable
            DoPostLoadProcess()
            ' No DataSource is set yet. Any failure here is swallowed, and OnDataSourceChanged
            ' applies the sort again once a table is bound.
            AutoApplySortField()
        End Sub

#End Region

#Region " Names "

        ''' <summary>
        ''' The singular form of this collection's "Type Name" property.
        ''' </summary>
        Private ReadOnly prop_SingularTypeName As String

        ''' <summary>
        ''' The plural form of this collection's "Type Name" property.
        ''' </summary>
        Private ReadOnly prop_PluralTypeName As String

        ''' <summary>
        ''' The possessive form of this collection's "Type Name" property.
        ''' </summary>
        Private ReadOnly prop_PosessiveTypeName As String

        ''' <summary>
        ''' The DAL type of this objects's "Type Name" property.
        ''' </summary>
        Private ReadOnly prop_DataTypeName As String

        ''' <summary>
        ''' Gets the requested variant on the collection's type name.
        ''' </summary>
        Public Function IVTypeName(ByVal NameType As NameTypeEnum) As String
            Select Case NameType
                Case NameTypeEnum.Singular : Return prop_SingularTypeName
                Case NameTypeEnum.Plural : Return prop_PluralTypeName
                Case NameTypeEnum.Possessive : Return prop_PosessiveTypeName
                Case NameTypeEnum.DataName : Return prop_DataTypeName
                Case Else
                    Throw New EnumValueNotDefinedException(NameType)
            End Select
        End Function
#End Region

#Region " Underlying Table "
        ''' <summary>
        ''' The collection's TableAdapter.
        ''' </summary>
        Public ReadOnly prop_TableAdapter As Object

        ''' <summary>
        ''' Gets a reference to the underlying DataTable's TableAdapter.
        ''' </summary>
        Public ReadOnly Property TableAdapter() As ComponentModel.Component
            Get
                ' The constructor accepts any Object, so this cast throws if the adapter is not a
                ' Component.
                Return DirectCast(prop_TableAdapter, ComponentModel.Component)
            End Get
        End Property

        ''' <summary>
        ''' The underlying dataset object.  This item is updated by the Datasource property.
        ''' </summary>
        Protected _DataTable As DataTable

        ''' <summary>
        ''' Gets a reference to the underlying DataTable container, or Nothing if no datasource has been set.
        ''' </summary>
        Public ReadOnly Property DataTable() As DataTable
            Get
                Return _DataTable
            End Get
        End Property

#End Region

#Region " CurrentRow "
        ''' <summary>
        ''' Get a reference to the CurrentRow, or sets the row to be selected.
        ''' </summary>
        Public Property CurrentRow() As DataRow
            Get
                ' Under Mono the position is still -1 while a new table is being bound.
                If Position < 0 OrElse Current Is Nothing Then
                    Return Nothing
                Else
                    ' With a DataTable source, Current is a DataRowView; .Row is resolved
                    ' late-bound.
                    Return CType(Current.Row, DataRow)
                End If
            End Get
            Set(value As DataRow)
                If value Is Nothing Then _
                    Throw New ArgumentNullException

                If Current IsNot Nothing AndAlso value Is Current.Row Then _
                    Exit Property ' already on this row

                ' Rows are matched by reference in view order, not by ID. A row hidden by the
                ' filter counts as not found.
                Dim ValuePos As Integer = GetRowPosition(value)
                If ValuePos >= 0 Then
                    Position = ValuePos
                Else
                    Throw New ArgumentOutOfRangeException("The specified row was not found in the collection")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Gets a datarow at position.
        ''' </summary>
        Default Public Shadows ReadOnly Property Row(ByVal Index As Integer) As DataRow
            Get
                ' Index is a position in the sorted view, not in the underlying table.
                Return CType(MyBase.Item(Index).Row, DataRow)
            End Get
        End Property

        ''' <summary>
        ''' Gets the rowcollection of the underlying table
        ''' </summary>
        Public ReadOnly Property Rows() As DataRowCollection
            Get
                CheckIfInitialized()
                Return _DataTable.Rows
            End Get
        End Property
#End Region

#Region " DataSource and Initialization "

        ''' <summary>
        ''' Initializes or uninitializes the collection.
        ''' </summary>
        Public Shadows Property DataSource As DataTable
            Get
                Return DirectCast(MyBase.DataSource, DataTable)
            End Get
            Set(value As DataTable)
                ' The old sort string may name a column the new table lacks, so it is cleared
                ' first; OnDataSourceChanged reapplies the configured sort.
                Sort = Nothing
                MyBase.DataSource = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True if the underlying data source has been set.
        ''' </summary>
        Public ReadOnly Property HasDataSource() As Boolean
            Get
                Return Not (MyBase.DataSource Is Nothing)
            End Get
        End Property

        ''' <summary>
        ''' Fires whenever the underlying DataSource changes - either a new table is set or an old table is removed.
        ''' </summary>
        Protected Overrides Sub OnDataSourceChanged(ByVal e As System.EventArgs)
            MyBase.OnDataSourceChanged(e)

            If Not (DataSource Is Nothing) And Not (TypeOf DataSource Is DataTable) Then
                DataSource = Nothing
                Throw New Exception("The datasource for a " & Me.GetType.Name & " can only be set to a DataTable")
            End If

            If HasDataSource = True Then
                ' Initialized is raised before the sort is applied, so handlers see the rows
                ' unsorted.
                OnDataChanged(New DataChangedEventArgs(DataChangeTypeEnum.Initialized))

                AutoApplySortField()
            Else
                OnDataChanged(New DataChangedEventArgs(DataChangeTypeEnum.Uninitialized))
                ' Unbinding empties the old table, so rows taken from it earlier no longer belong
                ' to it. This requires _DataTable to be set.
                _DataTable.Clear()

            End If
        End Sub

#End Region

#Region " Events "

        ''' <summary>
        ''' Fires when the row contents in this collection change.
        ''' </summary>
        Public Event DataChanged(sender As Object, e As DataChangedEventArgs)
        Protected Overridable Sub OnDataChanged(ByVal e As DataChangedEventArgs)
            If Me.CanRaiseEvents Then RaiseEvent DataChanged(Me, e)
        End Sub

        ''' <summary>
        ''' Fires only if CheckIfCurrentIDChanged was called, and the ID of the currently selected row has changed or a new row was added but NO current row is chosen.
        ''' </summary>
        Public Event CurrentIDChanged(sender As Object, e As EventArgs)
        Protected Overridable Sub OnCurrentIDChanged(ByVal e As EventArgs)
            If Me.CanRaiseEvents Then
                ' Suppression is checked here as well. A forced check while suppressed still
                ' updates PrevCurrentID, but the event is dropped.
                If SuppressCurrentIDChanged = False Then
                    RaiseEvent CurrentIDChanged(Me, e)
                End If
            End If
        End Sub

#End Region

#Region " Add "

        ''' <summary>
        ''' Adds the given datarow to the collection and returns its position.
        ''' </summary>
        <DebuggerHidden()> _
        Public Overrides Function Add(ByVal value As Object) As Integer
            ' The row goes into the table first. The returned position is in the view and is -1 if
            ' the filter hides the row.
            AddRow(CType(value, DataRow))
            Return GetRowPosition(CType(value, DataRow))
        End Function

        ''' <summary>
        ''' Not supported by this object.
        ''' </summary>
        Public Overrides Function AddNew() As Object
            ' New rows must come from CreateNewRow and go through Add, AddRow or Save so that sort
            ' values are assigned.
            Throw New OperationNotSupportedForObjectException(Me)
        End Function

#End Region

#Region " Sort & AutoSort "

        ''' <summary>
        ''' Applies the configured sort field, ignoring any exception.
        ''' </summary>
        Private Sub AutoApplySortField()
            Try
                ' Setting Sort throws when the table has no "Sort" column. The exception is
                ' swallowed, IsSorted stays False, and all sort maintenance below is skipped.
                Sort = _SortField
            Catch ex As Exception
                ' An exception would happen in the case where the collection doesn't have this field.
                ' This is fine. (although, it could occur in the event that the sort field was supposed to be there!)
            End Try
        End Sub
        ''' <summary>
        ''' Gets the configured sort field.
        ''' </summary>
        Private _SortField As String = "Sort"

        ''' <summary>
        ''' Re-sorts the sort field so that there are no gaps or out of order items.
        ''' </summary>
        Public Function DefragSort() As Boolean
            ' Without an applied sort, nothing is renumbered and False is returned.
            If IsSorted = False Then Return False
            Dim CheckInt As Integer
            Dim RowsList As New List(Of DataRow)
            Dim x As Integer

            ' Copy table to list for simpler processing
            CheckInt = 0
            ' Rows are copied in view order first. Writing sort values while walking the live
            ' sorted view would reorder it mid-loop.
            For x = 0 To Count - 1
                RowsList.Add(Me(x))
            Next

            ' Loop through each row to rewrite the sort number so there are no gaps/duplicates.
            For Each Row As DataRow In RowsList
                ' Deleted rows consume no number.
                If Row.RowState = DataRowState.Deleted Then Continue For
                CheckInt += 1
                ' Only differing values are written, so untouched rows stay Unchanged and Update
                ' does not send them.
                If Row(_SortField) <> CheckInt Then Row(_SortField) = CheckInt
            Next

            Return True
        End Function

        ''' <summary>
        ''' Adds a new specified loaded datarow to the configured collection.
        ''' </summary>
        Public Sub AddRow(ByVal DataRow As DataRow)
            Dim NewRowSortValue As Integer
            Dim X As DataRow

            If IsSorted Then
                ' The new row's sort value must already be set; it marks the insertion point.
                ' Example: existing values 1, 2, 3 and a new row with 2 leave the old 2 and 3 as 3
                ' and 4.
                NewRowSortValue = DataRow(_SortField)

                ' Increment every row after the insertion point
                For Each X In _DataTable.Rows
                    If X.RowState <> DataRowState.Deleted AndAlso X(_SortField) >= NewRowSortValue Then X(_SortField) += 1
                Next
            End If

            ' Rows.Add throws if the row already belongs to a table's row collection.
            _DataTable.Rows.Add(DataRow)  ' adds the row in at the end
        End Sub
#End Region

#Region " Miscellaneous "

        ''' <summary>
        ''' Throws an InvalidOperationException if the collection isn't initialized.
        ''' </summary>
        <DebuggerHidden()> _
        Public Sub CheckIfInitialized()
            If Not HasDataSource Then _
                Throw New InvalidOperationException(String.Format("The {0} collection is not currently initialized", IVTypeName(NameTypeEnum.Singular).ToLower))
        End Sub

        ''' <summary>
        ''' Usually the binding source takes care of populating, but if you hack shit, then sometimes you can get away with calling this yourself to synchronise with the table (for example when you call DefragSort)
        ''' </summary>
        Public Overloads Sub ResetBindings()
            ' Passing False tells bound controls to re-read values only; the schema is treated as
            ' unchanged.
            MyBase.ResetBindings(False)
        End Sub
#End Region

#Region " CurrentID Change Event "

        Protected PrevCurrentID As Integer? = Nothing
        Public SuppressCurrentIDChanged As Boolean = False

        Public Overridable Sub CheckIfCurrentIDChanged(Optional ForceEvent As Boolean = False)
            ' While suppressed, no comparison happens and PrevCurrentID is left alone unless
            ' forced.
            If SuppressCurrentIDChanged = True AndAlso ForceEvent = False Then Exit Sub

            Dim WantID As Integer? = CurrentID

            ' Nothing equals Nothing, so staying on an empty list raises nothing, while moving
            ' from no row to a row does.
            If ForceEvent = True OrElse Not WantID.Equals(PrevCurrentID) Then
                ' The new ID is recorded before raising the event. A handler that moves the
                ' position then compares against the new ID and does not repeat the same change.
                MarkPrevLocation()
                OnCurrentIDChanged(EventArgs.Empty)
            End If
        End Sub

        Protected Overridable Sub MarkPrevLocation()
            PrevCurrentID = CurrentID

        End Sub

        Protected Overrides Sub OnPositionChanged(ByVal e As System.EventArgs)
            MyBase.OnPositionChanged(e)
            ' Both position and current-item changes are checked; an item change that keeps the
            ' same ID raises nothing.
            CheckIfCurrentIDChanged()
        End Sub
        Protected Overrides Sub OnCurrentItemChanged(ByVal e As System.EventArgs)
            MyBase.OnCurrentItemChanged(e)
            CheckIfCurrentIDChanged()
        End Sub


#End Region

#Region " CurrentID "

        ''' <summary>
        ''' Instantly sets or gets the ID of the currently selected row, or nothing if none are selected.
        ''' </summary>
        Public Property CurrentID() As Integer?
            Get
                ' Mono's CurrencyManager reports a new list's position as -1 while it still binds,
                ' and Current then throws rather than giving Nothing.
                If Position < 0 OrElse Current Is Nothing Then Return Nothing

                ' Requires an "ID" column in the table.
                Dim id As Object = Current.Row("ID")
                If id Is Nothing Then
                    Return Nothing
                Else
                    Return CType(id, Integer?)
                End If
            End Get
            <DebuggerHidden()> Set(value As Integer?)
                If value Is Nothing Then _
                    Throw New ArgumentNullException

                ' Find searches the sorted view, so the resulting position is a view position.
                Dim ValuePos As Integer = Find("ID", value)
                If ValuePos >= 0 Then
                    Position = ValuePos
                Else
                    Throw New ArgumentOutOfRangeException("The specified ID was not found in the collection")
                End If
            End Set
        End Property

#End Region

#Region " Clear, Uninitialize "
        ''' <summary>
        ''' Clears the contents of the underlying DataTable.
        ''' </summary>
        <DebuggerHidden()> _
        Public Overrides Sub Clear()
            ' When unbound, this does nothing and raises no Cleared event.
            If Not HasDataSource Then Exit Sub

            _DataTable.Clear()
            OnDataChanged(New DataChangedEventArgs(DataChangeTypeEnum.Cleared))
        End Sub

        ''' <summary>
        ''' Resets the DataSource to nothing and discards and underlying data, if any.
        ''' </summary>
        <DebuggerHidden()> _
        Public Overridable Sub UninitializeData()
            If HasDataSource Then
                ' The sort is dropped before unbinding so no sort string is left on the detached
                ' table.
                RemoveSort()
                DataSource = Nothing
            End If
        End Sub
#End Region

#Region " Moving "

        ''' <summary>
        ''' Moves the current row a specified number of positions.
        ''' </summary>
        <DebuggerHidden()> _
        Public Function MoveCurrentRow(ByVal Direction As MoveRowDirectionEnum, Optional ByVal UpdateWhenFinished As Boolean = True) As Integer
            ' The enum's numeric value is added to Position as an offset.
            Return MoveCurrentRow(Position + Direction, UpdateWhenFinished)
        End Function
        ''' <summary>
        ''' Moves the current row to a specified position and returns its new position.
        ''' </summary>
        Public Function MoveCurrentRow(ByVal TargetPos As Integer, Optional ByVal UpdateWhenFinished As Boolean = True) As Integer
            If Position = -1 Then Throw New InvalidOperationException("There is no current row")
            Return MoveRow(Position, TargetPos, UpdateWhenFinished)
        End Function

        ''' <summary>
        ''' Moves a row to a specified new position.
        ''' </summary>
        Public Function MoveRow(ByVal SourcePos As Integer, ByVal TargetPos As Integer, Optional ByVal UpdateWhenFinished As Boolean = True) As Integer
            Return MoveRow(Me(SourcePos), TargetPos, UpdateWhenFinished)
        End Function
        Public Function MoveRow(ByVal SourceRow As DataRow, ByVal Direction As MoveRowDirectionEnum, Optional ByVal UpdateWhenFinished As Boolean = True) As Integer
            Dim TargetPos As Integer = GetRowPosition(SourceRow) + Direction
            Return MoveRow(SourceRow, TargetPos, UpdateWhenFinished)
        End Function
        ''' <summary>
        ''' Moves a row specified by a ref to a new specified position.
        ''' </summary>
        Public Function MoveRow(ByVal SourceRow As DataRow, ByVal TargetPos As Integer, Optional ByVal UpdateWhenFinished As Boolean = True) As Integer
            ' A move rewrites sort values; row order in the table is untouched. TargetPos is a
            ' view position, and the row there gives up its sort value to the moved row.
            Dim SourceSortIndex As Integer = SourceRow(_SortField)
            Dim TargetSortIndex As Integer = Me(TargetPos)(_SortField)


            ' Sort values are equal, so nothing changes and nothing is saved.
            If TargetSortIndex = SourceSortIndex Then Return GetRowPosition(SourceRow)


            ' Example: values 1 to 5, moving 2 onto 4. The rows holding 3 and 4 become 2 and 3,
            ' and the moved row gets 4.
            If SourceSortIndex < TargetSortIndex Then
                ' Moving down the list, we pull up every row we pass. 

                For Each x As DataRow In _DataTable.Rows
                    If x.RowState <> DataRowState.Deleted AndAlso (x(_SortField) > SourceSortIndex) AndAlso (x(_SortField) <= TargetSortIndex) Then
                        ' Pull every row in between up one.
                        x(_SortField) -= 1
                    End If
                Next

            Else
                ' Moving up the list, we push down every row we pass.

                For Each x As DataRow In _DataTable.Rows
                    ' Example: moving 4 onto 2. The rows holding 2 and 3 become 3 and 4, and the
                    ' moved row gets 2.
                    If x.RowState <> DataRowState.Deleted AndAlso (x(_SortField) < SourceSortIndex) AndAlso (x(_SortField) >= TargetSortIndex) Then
                        ' Push every row in between down one.
                        x(_SortField) += 1
                    End If
                Next

            End If


            ' Now put the original row back into the target position
            SourceRow(_SortField) = TargetSortIndex


            If UpdateWhenFinished = True Then
                ' The default have updating when done to true is for the user's convenience.  
                ' For mass sort re-orders (think when you drag-drop a tree), sometimes you want to move a LOT of items,
                ' and want to save your data immediately.  In this case, suppress the updating of the datalayer.
                Save()
            End If

            ' The position is read again because the new sort values reorder the view.
            Return GetRowPosition(SourceRow)
        End Function
#End Region

#Region " Loading "

        ''' <summary>
        ''' Loads all data (or restricted data) into the collection.
        ''' </summary>
        Public Overridable Sub Load(Optional ByVal SuppressCurrentIDChangedEvent As Boolean = False)
            ' The base class supports no loading; subclasses that load must override this.
            Throw New InvalidOperationException()
        End Sub
        ''' <summary>
        ''' Loads the given item.
        ''' </summary>
        Public Overridable Sub LoadByID(ByVal ID As Integer?)
            Throw New InvalidOperationException("This version of LoadByID is not supported for this object.  Did you forget to specify an ID type?")
        End Sub
        ''' <summary>
        ''' Loads the given item.
        ''' </summary>
        ''' <param name="ID">ID of a parent or sibling record (depending on the collection), or Nothing to unload the all data without clearing the parent.</param>
        Public Overridable Sub LoadByID(ByVal ID As Integer?, ByVal SuppressCurrentIDChangedEvent As Boolean)
            Throw New InvalidOperationException("This version of LoadByID is not supported by this object.  Did you forget to specify an ID type?")
        End Sub
        ''' <summary>
        ''' Loads the given item.
        ''' </summary>
        ''' <param name="ID">ID of a parent or sibling record (depending on the collection), or Nothing to unload the all data without clearing the parent.</param>
        Public Overridable Sub LoadByID(ByVal ID As Integer?, ByVal IDType As IDTypeEnum)
            Throw New InvalidOperationException("This version of LoadByID is not supported by this object.")
        End Sub
        Public Overridable Sub LoadByID(ByVal ID As Integer?, ByVal IDType As IDTypeEnum, ByVal SuppressCurrentIDChangedEvent As Boolean)
            Throw New InvalidOperationException("This version of LoadByID is not supported by this object.")
        End Sub


        Protected Overridable Sub DoPostLoadProcess()
            ' GetIVCollection reads this "Collection" key to find the owner of a row or table.
            _DataTable.ExtendedProperties.Add("Collection", Me)
        End Sub
#End Region

#Region " Get Table/DataRow helper functions "

        ''' <summary>
        ''' Saves a given persistent DataRow to the datatable.
        ''' </summary>
        Public Overloads Shared Function SaveItem(ByVal Row As DataRow) As Integer
            ' The row is saved through whichever collection owns its table.
            Return GetIVCollection(Row).Save(Row)
        End Function

        ''' <summary>
        ''' Gets the IV collection object of the given table.
        ''' </summary>
        Public Overloads Shared Function GetIVCollection(ByVal R As DataRow) As IVCollectionBase
            Try
                ' A row with no table, or an untagged table, is reported as not belonging to a
                ' collection.
                Dim C As IVCollectionBase = GetIVCollection(R.Table)
                If C Is Nothing Then Throw New InvalidOperationException()
                Return C
            Catch
                Throw New InvalidOperationException("This DataRow does not belong to an IVCollectionBase object")
            End Try
        End Function

        ''' <summary>
        ''' Gets the IV collection object of the given table.
        ''' </summary>
        Public Overloads Shared Function GetIVCollection(ByVal T As DataTable) As IVCollectionBase
            Try
                ' A missing key gives Nothing without throwing. Only a stored value of another
                ' type causes the exception.
                Return CType(T.ExtendedProperties("Collection"), IVCollectionBase)
            Catch
                Throw New InvalidOperationException("This DataTable does not belong to an IVCollectionBase object")
            End Try
        End Function


        ''' <summary>
        ''' Searches the underlying DataTable for a DataRow matching the given criteria.
        ''' </summary>
        ''' <param name="FieldName">Column type to search on.</param>
        ''' <param name="Value">Value to search on.</param>
        ''' <returns>Returns the first row matching the criteria.</returns>
        Public Function FindRow(ByVal FieldName As String, ByVal Value As Object) As DataRow
            Dim Results As DataRow

            CheckIfInitialized()

            Try
                ' Find gives a position in the sorted view, not in the table.
                Results = DirectCast(Me, BindingSource).Item(Find(FieldName, Value)).Row
            Catch OoR As IndexOutOfRangeException
                Return Nothing
            End Try

            Return Results
        End Function

        ''' <summary>
        ''' Searches the underlying DataTable for a DataRow with the given ID.
        ''' </summary>
        <DebuggerHidden()> _
        Public Function GetRowByID(ID As Integer) As DataRow
            CheckIfInitialized()
            ' Rows.Find needs a primary key on the table and returns Nothing when no row matches.
            Return _DataTable.Rows.Find(ID)
        End Function

        ''' <summary>
        ''' Gets the position in the list of the given row, or -1 if not found
        ''' </summary>
        Public Function GetRowPosition(ByVal Row As DataRow) As Integer
            Dim i As Integer
            ' Find Row in self.
            For i = 0 To Count - 1
                If Me(i) Is Row Then Return i
            Next

            Return -1
        End Function

        ''' <summary>
        ''' Creates a blank DataRow of the given type.
        ''' </summary>
        Public Function CreateNewRow() As DataRow
            Return CreateNewRow_Implementation()
        End Function

        ''' <summary>
        ''' Implementation to create a new row.
        ''' </summary>
        Protected Overridable Function CreateNewRow_Implementation() As DataRow
            Dim r As DataRow = _DataTable.NewRow
            ' The new row is numbered to sit right after the current one. For example, current 3
            ' gives 4, and AddRow then pushes the old 4 and higher up by one. With no current row,
            ' it gets 1.
            If IsSorted Then
                ' popuplate it's sort value
                If CurrentRow Is Nothing Then
                    r(_SortField) = 1
                Else
                    r(_SortField) = CurrentRow(_SortField) + 1
                End If
            End If
            Return r
        End Function
#End Region

#Region " Save, Update methods "

        ''' <summary>
        ''' Updates all modified/added/deleted rows.
        ''' </summary>
        Public Overridable Function Save() As Integer
            ' Sort values are renumbered before writing, so the stored order is contiguous.
            DefragSort()

            ' Update calls are serialized per adapter instance, including collections that share
            ' one adapter.
            SyncLock prop_TableAdapter
                ' Update is called late-bound and returns the number of rows it wrote.
                Return CInt(prop_TableAdapter.Update(_DataTable))
            End SyncLock
        End Function

        ''' <summary>
        ''' Convenience function to allow saving of any items by passing a datarow to the underlying DataLayer.  If row isn't already in table, it is added.
        ''' </summary>
        Public Overridable Function Save(ByVal Row As DataRow) As Integer
            Dim AddedRow As Boolean

            Try
                ' A detached row is added to its own Row.Table directly, without AddRow, so other
                ' rows' sort values are not shifted.
                If Row.RowState = DataRowState.Detached Then
                    ' In new item scenarios, the collection is called, not the db layer.  The calling code then
                    ' calls save, never having to worry about whether the item is an existing row (update) or a new one (add).
                    Row.Table.Rows.Add(Row)
                    AddedRow = True
                End If

                SyncLock prop_TableAdapter
                    ' Only this row is written, and no DefragSort runs first.
                    Return CInt(prop_TableAdapter.Update(Row))
                End SyncLock

            Catch ex As Exception
                ' If this database exception occurred, it should us back out (leaving the cur row to be the one that caused the erro)
                If AddedRow Then BriroZo.Utils.Data.RemoveRow(Row, True)
                Throw ex
            End Try

        End Function

        Public ReadOnly Property GetFieldAsTextBlock(ByVal FieldName As String) As String
            Get
                Dim Rows As New Text.StringBuilder

                ' Values follow the current view order and filter, with CRLF between rows and none
                ' after the last.
                For Each Row As DataRowView In Me
                    If Rows.Length <> 0 Then Rows.Append(vbCrLf)
                    Rows.Append(Row.Row.Item(FieldName))
                Next

                Return Rows.ToString
            End Get
        End Property
#End Region

    End Class

End Namespace
