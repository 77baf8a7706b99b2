' Models categories as a keyed collection under a Section, each item backed by a row of a
' categories data set. Add asks the base collection for a key and turns it back into an object
' through the string Item lookup, which goes to ItemWorker. Each Category reaches its Section
' through ParentWorker and owns one ComponentsCollection, the level below it.
Option Compare Text
Option Explicit On
Option Infer Off
Imports DorraNex.Common.Objects
Namespace Objects
Public Class CategoriesCollection
    Inherits IVBaseItemsCollection

    Friend Sub New(ByVal ParentItem As Section)
        MyBase.New(ParentItem, New DataSets.CategoriesDataSet, Nothing)
    End Sub

    Public Overrides Function IVTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        Return SharedTypeName(Format)
    End Function

    Public Shared Function SharedTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        ' TypeNamePosition picks a 1-based index into the four texts; for an index outside 1 to 4,
        ' Choose returns Nothing and CStr passes Nothing on.
        Return CStr(Choose(TypeNamePosition(Format), "Category", "Categories", "Category's", "Categories"))
    End Function

    ''' <summary>
    ''' Position defaults to -1 and is passed straight to the base Add.
    ''' </summary>
    Public Shadows Function Add(ByVal CategoryName As String, Optional ByVal Position As Integer = -1) As Category
        Dim Key As String
        Key = MyBase.Add(CategoryName, Position)
        Return Me.Item(Key)
    End Function

    Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Category
        Get
            Return CType(MyBase.Item(Index), Category)
        End Get
    End Property

    Public Shadows ReadOnly Property Item(ByVal Key As String) As Category
        Get
            Return CType(ItemWorker(Key), Category)
        End Get
    End Property

    Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
        Dim Res As Category
        ' Reuses an object ItemWeakRefs already holds for this key and builds a new Category only
        ' when none comes back.
        Res = ItemWeakRefs.GetExistingReference(Key)
        If Res Is Nothing Then
            Res = New Category(Me, Key)
        End If
        Return Res
    End Function

    Protected Overrides ReadOnly Property LibraryOrderFile() As String
        Get
            ' Prefixes \Items to what GetPathTail returns for the data file path with a count of
            ' 3.
            Return "\" & "Items" & BriroZo.IO.GetPathTail(DataFile.FullName, 3)
        End Get
    End Property
End Class

Public Class Category
    Inherits IVBaseItem

    Friend Sub New(ByVal ContainingCollection As CategoriesCollection, ByVal Key As String)
        MyBase.New(ContainingCollection, Key)
    End Sub

    Shadows Function ContainingCollection() As CategoriesCollection
        Return CType(MyBase.ContainingCollection, CategoriesCollection)
    End Function

    Public ReadOnly Property Components() As ComponentsCollection
        Get
            ' A Static local in an instance getter is kept per Category and built on first read,
            ' so each call returns the same ComponentsCollection.
            Static Res As New ComponentsCollection(Me)
            Return Res
        End Get
    End Property


    ''' <summary>
    ''' Section and Parent return the same object, the parent item cast to Section.
    ''' </summary>
    Public ReadOnly Property Section() As Section
        Get
            Return CType(ParentWorker(), Section)
        End Get
    End Property

    Public ReadOnly Property Parent() As Section
        Get
            Return CType(ParentWorker(), Section)
        End Get
    End Property


    Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
        Get
            Return Enums.HeirarchyLevel.Category
        End Get
    End Property
End Class
End Namespace
