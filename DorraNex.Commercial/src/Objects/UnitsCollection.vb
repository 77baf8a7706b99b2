' Holds a building's units or areas as rows of a unit data set. Each row is wrapped in a
' note-based Unit that supports single-and-detail edit and delete and carries its own divisions
' collection. Lookups by key reuse a live instance from ItemWeakRefs or build a new Unit.
Imports DorraNex.Common.Enums
Imports BriroZo.IO
Imports BriroZo.Data

Namespace Objects
    Public Class UnitsCollection
        Inherits IVBaseItemsCollection
        Friend Sub New(ByVal ParentItem As Building)
            MyBase.New(ParentItem, New DataSets.UnitsDataSet, Nothing)
            _SupportedAddMode = SupportedAddMode.MultipleNames
        End Sub

        Public Overrides Function IVTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return SharedTypeName(Format)
        End Function
        Public Overloads Shared Function SharedTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            ' The first three positions use the combined "Unit\Area" wording and the fourth is
            ' "Units". A position outside 1 to 4 makes Choose return Nothing.
            Return Choose(TypeNamePosition(Format), "Unit\Area", "Units\Areas", "Unit\Area's", "Units")
        End Function

        ''' <summary>
        ''' Returns the Unit for the key that MyBase.Add assigns to the new name.
        ''' </summary>
        Public Overloads Function Add(ByVal UnitName As String, Optional ByVal Position As Integer = -1) As Unit
            Dim CurrItemKey As String
            CurrItemKey = MyBase.Add(UnitName, Position)
            Return Item(CurrItemKey)
        End Function
        Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Objects.Unit
            Get
                Return MyBase.Item(Index)
            End Get
        End Property
        Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Objects.Unit
            Get
                Return ItemWorker(Key)
            End Get
        End Property

        Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
            Dim CurrItem As Unit
            CurrItem = ItemWeakRefs.GetExistingReference(Key)
            If CurrItem Is Nothing Then CurrItem = New Unit(Me, Key)
            Return CurrItem
        End Function

    End Class
    Public Class Unit
        Inherits IVNoteBasedItem

        Friend Sub New(ByVal ContainingCollection As UnitsCollection, ByVal Key As String)
            MyBase.New(ContainingCollection, Key)
            _SupportedEditMode = SupportedEditMode.SingleAndDetail
            _SupportedDeleteMode = SupportedDeleteMode.SingleAndDetail
        End Sub
        Public Shadows Function ContainingCollection() As UnitsCollection
            Return MyBase.ContainingCollection
        End Function

        ''' <summary>
        ''' Divisions hang under a Unit here as they do under a Library. The Static local creates
        ''' this unit's collection once, on first access.
        ''' </summary>
        Public ReadOnly Property Divisions() As DivisionsCollection
            Get
                Static DivisionsInstance As DivisionsCollection = New DivisionsCollection(Me)
                Return DivisionsInstance
            End Get
        End Property

        ''' <summary>
        ''' Building and Parent both return the ParentWorker result typed as Building.
        ''' </summary>
        Public ReadOnly Property Building() As Building
            Get
                Return Me.ParentWorker()
            End Get
        End Property
        Public ReadOnly Property Parent() As Building
            Get
                Return Me.ParentWorker()
            End Get
        End Property
        Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
            Get
                Return Enums.HeirarchyLevel.Unit
            End Get
        End Property

    End Class
End Namespace
