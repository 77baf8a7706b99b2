' Models divisions, the top level of items, held either under a Library or under a Unit. The
' constructor passes Items as the folder name only when the parent is a Library and an empty name
' otherwise. Add and the string Item lookup go through ItemWorker, which reuses a live object for
' a key. Each Division owns one SectionsCollection, the level below it.
Option Compare Text
Option Explicit On
Option Infer Off
Imports DorraNex.Common.Objects
Namespace Objects
''' <summary>
'''  Library-related classes:
''' </summary>
Public Class DivisionsCollection
    Inherits IVBaseItemsCollection

    Friend Sub New(ByVal Parent As IVBaseItem)
        MyBase.New( _
            Parent, _
            New DataSets.DivisionsDataSet, _
            CStr(IIf(TypeOf Parent Is Library, "Items", "")) _
            )
    End Sub

    Public Overrides Function IVTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        Return SharedTypeName(Format)
    End Function

    Public Shared Function SharedTypeName(Optional ByVal IVTypeNameFormat As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        ' Choose gets a 1-based index from TypeNamePosition; any index outside 1 to 4 yields
        ' Nothing.
        Return CStr(Choose(TypeNamePosition(IVTypeNameFormat), "Division", "Divisions", "Division's", "Divisions"))
    End Function

    Public Shadows Function Add(ByVal DivisionName As String, Optional ByVal Position As Integer = -1) As Division
        Dim Key As String
        Key = MyBase.Add(DivisionName, Position)
        Return Me.Item(Key)
    End Function

    Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Division
        Get
            Return CType(MyBase.Item(Index), Division)
        End Get
    End Property

    Public Shadows ReadOnly Property Item(ByVal Key As String) As Division
        Get
            Return CType(ItemWorker(Key), Division)
        End Get
    End Property

    Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
        Dim Res As Division
        ' A new Division is built only when ItemWeakRefs returns no existing object for the key.
        Res = ItemWeakRefs.GetExistingReference(Key)
        If Res Is Nothing Then
            Res = New Division(Me, Key)
        End If
        Return Res
    End Function

    Protected Overrides ReadOnly Property LibraryOrderFile() As String
        Get
            ' Prefixes \Items to what GetPathTail returns for DataFile with a count of 1.
            Return "\" & "Items" & BriroZo.IO.GetPathTail(DataFile, 1)
        End Get
    End Property
End Class

Public Class Division
    Inherits IVBaseItem

    Friend Sub New(ByVal ContainingCollection As DivisionsCollection, ByVal Key As String)
        MyBase.New(ContainingCollection, Key)
    End Sub

    Shadows Function ContainingCollection() As DivisionsCollection
        Return CType(MyBase.ContainingCollection, DivisionsCollection)
    End Function

    Public ReadOnly Property Sections() As SectionsCollection
        Get
            ' Static local in an instance getter: one SectionsCollection per Division, built on
            ' first read.
            Static Res As New SectionsCollection(Me)
            Return Res
        End Get
    End Property

    ''' <summary>
    ''' Unit and Library each cast the same parent item; read the one matching the parent type, as
    ''' the other cast throws.
    ''' </summary>
    Public ReadOnly Property Unit() As Unit
        Get
            Return CType(ParentWorker(), Unit)
        End Get
    End Property

    Public ReadOnly Property Library() As Library
        Get
            Return CType(ParentWorker(), Library)
        End Get
    End Property


    Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
        Get
            Return Enums.HeirarchyLevel.Division
        End Get
    End Property
End Class
End Namespace
