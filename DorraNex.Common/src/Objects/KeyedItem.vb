' Abstract base for an item that exists only as a row of a KeyedItemCollection's data table,
' matched on its Key column, with no folder of its own. The constructor finds the row, throws
' ItemNotFoundException if no row matches, and records itself in the collection's weak references
' under its key. Delete hands the item back to the collection, which removes that reference and
' the row and then saves. Subclasses decide how Save persists.
Imports DorraNex.Common.Interfaces, DorraNex.Common.Objects
Imports BriroZo.Utils.Data

Namespace Objects

    Public MustInherit Class KeyedItem
        Implements DorraNex.Common.Interfaces.IDataRowItem

#Region "Constructor(s):"

        Protected Sub New(ByVal ContainingCollection As KeyedItemCollection, ByVal Key As String)

            MyBase.New()

            Me.ContainingCollection = ContainingCollection
            Me.Key = Key

            Me.DataRow = FindRowByField(ContainingCollection.DataTable, "Key", Key)

            ' The check comes before the weak reference is registered, so a bad key leaves nothing
            ' behind in the collection.
            If Me.DataRow Is Nothing Then

                Throw New Common.Exceptions.ItemNotFoundException

            End If

            Me._DataTable = Me.DataRow.Table

            ContainingCollection.ItemWeakRefs.HoldReference(Me, Key)

        End Sub

#End Region 'Constructor(s)

#Region "Public Methods:"

        Public MustOverride Sub Save(Optional ByVal Force As Boolean = True)

        Public Sub Delete()

            Me.ContainingCollection.Delete(Me)

        End Sub

#End Region 'Public Methods

#Region "Public Fields:"

        Public ReadOnly ContainingCollection As KeyedItemCollection

        Public ReadOnly Key As String

        Public ReadOnly DataRow As DataRow

        Private WithEvents _DataTable As DataTable

#End Region 'Public Fields

#Region "Public Properties:"

        Public Property CacheUpdates() As Boolean Implements IDataRowItem.CacheUpdates

            Get

                Return Me._CacheUpdates

            End Get
            Set(ByVal Value As Boolean)

                Me._CacheUpdates = Value

            End Set

        End Property

#End Region 'Public Properties

#Region "Private Fields"

        ''' <summary>
        ''' Only reachable through CacheUpdates. KeyedItem's own code never acts on it, so any
        ''' caching rule is left to a subclass's Save.
        ''' </summary>
        Private _CacheUpdates As Boolean

#End Region 'Private Fields

#Region "Interface Implementations:"

        Private ReadOnly Property IDataRowItem_DataRow() As System.Data.DataRow Implements IDataRowItem.DataRow

            Get

                Return Me.DataRow

            End Get

        End Property

        Public Sub IDataRowItem_Save(Optional ByVal Force As Boolean = True) Implements IDataRowItem.Save

            Me.Save(Force)

        End Sub

#End Region 'Interface Implementations

    End Class 'KeyedItem

End Namespace 'DorraNex.Common.Objects
