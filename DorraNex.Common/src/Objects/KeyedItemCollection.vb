' Abstract base for a collection of KeyedItem objects over a data table handed in by the caller,
' one item per row keyed by the Key column. Subclasses build items from a key in ItemWorker,
' reached through either indexer. Each item records itself in ItemWeakRefs, and Delete removes
' that entry and the row and then calls the subclass's Save. GetNextAvailKey supplies three-digit
' keys for new rows, and enumeration walks the rows by position, building each item as it is read.
Imports System.IO, System.Reflection
Imports BriroZo.Utils.Data, BriroZo.Objects, BriroZo.Text
Imports DorraNex.Common.Enums
Imports DorraNex.Common.Interfaces, DorraNex.Common.Exceptions

Namespace Objects

    Public MustInherit Class KeyedItemCollection
        Implements System.Collections.IEnumerable

        Public MustOverride Sub Save()

        Protected MustOverride Function ItemWorker(ByVal Key As String) As KeyedItem

#Region "Constructor(s):"

        ''' <summary>
        ''' The table is used as given with no checks here, but the indexers, KeyExists and
        ''' GetNextAvailKey all expect a Key column.
        ''' </summary>
        Protected Sub New(ByVal CollectionDataTable As DataTable)

            Me.DataTable = CollectionDataTable

        End Sub

#End Region 'Constructor(s)

#Region "Public Properties:"

        Public ReadOnly DataTable As DataTable

        Public ReadOnly Property Count() As Integer

            Get

                Return Me.DataTable.Rows.Count

            End Get

        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As KeyedItem

            Get

                ' Index is a row position, so it follows the table's row order, and an index past
                ' the end throws from the Rows collection.
                With Me.DataTable.Rows(Index)

                    Return Me.ItemWorker(CStr(.Item("Key")))

                End With

            End Get

        End Property

        Default Public ReadOnly Property Item(ByVal Key As String) As KeyedItem

            Get

                Return Me.ItemWorker(Key)

            End Get

        End Property

        Public ReadOnly ItemWeakRefs As New WeakRefsCollection

#End Region 'Public Properties

#Region "Public Methods:"

        Public Sub Delete(ByVal ItemToDelete As KeyedItem)

            With ItemToDelete

                Me.ItemWeakRefs.RemoveReference(.Key)

                ' For a row already accepted, Delete only marks it as deleted, so it stays in Rows
                ' and in Count until changes are accepted.
                .DataRow.Delete()

            End With

            Me.Save()

        End Sub

        'Implements the IEnumerable.GetEnumerator() interface method.
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return New KeyedItemCollectionEnumerator(Me)

        End Function

        Public Function KeyExists(ByVal Key As String) As Boolean

            ' True when any row's Key matches, whether or not an item object has been built for
            ' it.
            Return Not FindRowIndexByField(Me.DataTable, "Key", Key) = -1

        End Function

        Public Function GetNextAvailKey() As String

            ' Keys are probed from 1 upward and the first unused number wins. With keys "001",
            ' "002" and "004", the loop tries 1, 2 and 3 and returns "003".
            Dim dvKeys As New DataView(Me.DataTable)
            dvKeys.Sort = "Key"

            Dim lngCurID As Int32

            Do
                lngCurID = (lngCurID + 1)
            Loop While Not dvKeys.Find(Format(lngCurID, "000")) = -1

            Return Format(lngCurID, "000")

        End Function

#End Region 'Public Methods

#Region "Enumerator Class:"

        Private Class KeyedItemCollectionEnumerator

            Implements System.Collections.IEnumerator

#Region "Private fields:"

            Private _EnumIndex As Integer
            Private _KeyedItemCollection As KeyedItemCollection

#End Region 'Private fields

#Region "Constructor(s):"

            Public Sub New(ByVal KeyedItemCollection As KeyedItemCollection)

                MyBase.New()
                Me._KeyedItemCollection = KeyedItemCollection
                ' Starting at -1 makes the first MoveNext land on row 0.
                Me.Reset()

            End Sub

#End Region 'Constructor(s)

#Region "Public Properties:"

            'Implements the IEnumerator.Current interface method.
            Public ReadOnly Property Current() As Object Implements System.Collections.IEnumerator.Current

                Get

                    ' Each read builds the item through Item(Integer), so reading Current twice
                    ' calls ItemWorker twice.
                    Return Me._KeyedItemCollection.Item(Me._EnumIndex)

                End Get

            End Property

#End Region 'Public Properties

#Region "Public Methods:"

            'Implements the IEnumerator.MoveNext() interface method.
            'If there is more to enumerate, MoveNext() moves the
            'enumerator to the next and returns True. If there
            'are no more enumerable elements, MoveNext() returns
            'False.
            Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext

                Me._EnumIndex = (Me._EnumIndex + 1)

                ' Count is read again on every step, so rows appended during a walk are visited
                ' and a table that shrinks ends the walk early.
                Return (Me._EnumIndex < Me._KeyedItemCollection.Count)

            End Function

            'Implements the IEnumerator.Reset() interface method.
            Public Sub Reset() Implements System.Collections.IEnumerator.Reset

                Me._EnumIndex = -1

            End Sub

#End Region 'Public Methods

        End Class 'KeyedItemCollectionEnumerator

#End Region 'Enumerator Class

    End Class 'KeyedItemCollection

End Namespace 'DorraNex.Common.Objects
