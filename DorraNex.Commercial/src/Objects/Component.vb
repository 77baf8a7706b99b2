' Models components as a keyed collection under a Category, each item backed by a row of a
' components data set. Add asks the base collection for a key and resolves it back through the
' string Item lookup and ItemWorker. Each Component reaches its Category through ParentWorker and
' lazily builds its own NarrativesCollection.
Option Compare Text
Option Explicit On
Option Infer Off
Imports DorraNex.Common.Objects
Namespace Objects
Public Class ComponentsCollection
    Inherits IVBaseItemsCollection

    Friend Sub New(ByVal ParentItem As Category)
        MyBase.New(ParentItem, New DataSets.ComponentsDataSet, Nothing)
    End Sub

    Public Overrides Function IVTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        Return SharedTypeName(Format)
    End Function

    Public Shared Function SharedTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        ' TypeNamePosition gives a 1-based index into the four texts; Choose returns Nothing for
        ' any index outside 1 to 4.
        Return CStr(Choose(TypeNamePosition(Format), "Component", "Components", "Component's", "Components"))
    End Function

    Public Shadows Function Add(ByVal ComponentName As String, Optional ByVal Position As Integer = -1) As Component
        Dim Key As String
        Key = MyBase.Add(ComponentName, Position)
        Return Me.Item(Key)
    End Function

    Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Component
        Get
            Return CType(MyBase.Item(Index), Component)
        End Get
    End Property

    Public Shadows ReadOnly Property Item(ByVal Key As String) As Component
        Get
            Return CType(ItemWorker(Key), Component)
        End Get
    End Property

    Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
        Dim Res As Component
        ' Reuses an object ItemWeakRefs still holds for the key; a new Component is built only
        ' when none comes back.
        Res = ItemWeakRefs.GetExistingReference(Key)
        If Res Is Nothing Then
            Res = New Component(Me, Key)
        End If
        Return Res
    End Function

    Protected Overrides ReadOnly Property LibraryOrderFile() As String
        Get
            ' Same pattern as the category collection, but GetPathTail is given a count of 4
            ' rather than 3.
            Return "\" & "Items" & BriroZo.IO.GetPathTail(DataFile.FullName, 4)
        End Get
    End Property
End Class

Public Class Component
    Inherits IVBaseItem

    Friend Sub New(ByVal ContainingCollection As ComponentsCollection, ByVal Key As String)
        MyBase.New(ContainingCollection, Key)
    End Sub

    Shadows Function ContainingCollection() As ComponentsCollection
        Return CType(MyBase.ContainingCollection, ComponentsCollection)
    End Function

    Private m_Narratives As NarrativesCollection
    Public ReadOnly Property Narratives() As NarrativesCollection
        Get
            ' Built on first read and then kept in the field, so a Component hands out one
            ' NarrativesCollection for its lifetime.
            If m_Narratives Is Nothing Then
                m_Narratives = New NarrativesCollection(Me)
            End If
            Return m_Narratives
        End Get
    End Property


    ''' <summary>
    ''' Category and Parent both return the parent item cast to Category.
    ''' </summary>
    Public ReadOnly Property Category() As Category
        Get
            Return CType(ParentWorker(), Category)
        End Get
    End Property

    Public ReadOnly Property Parent() As Category
        Get
            Return CType(ParentWorker(), Category)
        End Get
    End Property


    Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
        Get
            Return Enums.HeirarchyLevel.Component
        End Get
    End Property
End Class
End Namespace
