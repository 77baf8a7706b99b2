' Manages contracts, rich-text items kept in a collection that can hang under an Inspection or a
' Library. Add creates the row, resolves the Contract through Item and ItemWorker, then stores its
' content. RefreshData fills in missing Selected values after each reload so the Selected getter
' can convert them. Setting Selected writes the row and saves at once.
Option Compare Text
Option Explicit On
Option Infer Off
Imports DorraNex.Common.Objects
Namespace Objects
''' <summary>
''' The collection for managing bound text contracts
''' </summary>
Public Class ContractsCollection
    Inherits IVBaseItemsCollection

    Friend Sub New(ByVal ParentItem As IVBaseItem)
        ' The third argument names the Contracts folder, matching the Contracts subfolder an
        ' Inspection creates in Initialize.
        MyBase.New(ParentItem, New DataSets.ContractsDataSet, "Contracts")
    End Sub

    Public Overrides Function IVTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        Return SharedTypeName(Format)
    End Function

    Public Shared Function SharedTypeName(Optional ByVal Format As DorraNex.Common.Enums.IVTypeNameFormatEnum = DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural) As String
        Return CStr(Choose(TypeNamePosition(Format), "Contract", "Contracts", "Contract's", "Contracts"))
    End Function

    Public Shadows Function Add(ByVal FormName As String, Optional ByVal Position As Integer = -1, Optional ByVal Content As String = Nothing) As Contract
        Dim Key As String
        Dim Res As Contract
        Key = MyBase.Add(FormName, Position)
        Res = Item(Key)
        ' Content is set only after Item has resolved the new key, since the Contract object must
        ' exist first; a Nothing Content is assigned as is.
        Res.Content = Content
        Return Res
    End Function

    Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Contract
        Get
            Return CType(MyBase.Item(Index), Contract)
        End Get
    End Property

    Public Shadows ReadOnly Property Item(ByVal Key As String) As Contract
        Get
            Return CType(ItemWorker(Key), Contract)
        End Get
    End Property

    Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
        Dim Res As Contract

        Res = ItemWeakRefs.GetExistingReference(Key)
        If Res Is Nothing Then
            Res = New Contract(Me, Key)
        End If
        Return Res
    End Function

    Protected Overrides ReadOnly Property LibraryOrderFile() As String
        Get
            ' Unlike the item collections, this passes DataFile itself to GetPathTail with a count
            ' of 1.
            Return "\" & "Contracts" & BriroZo.IO.GetPathTail(DataFile, 1)
        End Get
    End Property

    Public Overrides Sub RefreshData()
        Dim r As DataRow
        ' The base reload runs first so the loop below works on fresh rows.
        MyBase.RefreshData()

        For Each r In DataTable.Rows
            ' CBool on DBNull throws, so a row with no Selected value is given False here before
            ' any Selected read.
            If r("Selected") Is DBNull.Value Then r("Selected") = False
        Next
        ' Accepts the filled-in values so they count as the loaded state rather than as pending
        ' edits.
        Me.DataTable.AcceptChanges()
    End Sub
End Class

''' <summary>
''' Represents a contract form.  Forms are Component or Category RTF files, which contain
''' additional markup to make them "bound"
''' </summary>
Public Class Contract
    Inherits RichTextItem

    Friend Sub New(ByVal ContainingCollection As ContractsCollection, ByVal Key As String)
        MyBase.New(ContainingCollection, Key)
    End Sub

    Shadows Function ContainingCollection() As ContractsCollection
        Return MyBase.ContainingCollection
    End Function


#Region " Containing Object Properties "
    ''' <summary>
    ''' Only one of Inspection and Library matches the actual parent; casting a parent of the other
    ''' type throws InvalidCastException.
    ''' </summary>
    Public ReadOnly Property Inspection() As Inspection
        Get
            Return CType(ParentWorker(), Inspection)
        End Get
    End Property

    Public ReadOnly Property Library() As Library
        Get
            Return CType(ParentWorker(), Library)
        End Get
    End Property
#End Region

    Public Property [Selected]() As Boolean
        Get
            Return CBool(DataRow("selected"))
        End Get
        Set(ByVal Value As Boolean)
            DataRow("selected") = Value
            ' Each assignment saves at once, so setting Selected in a loop saves once per row.
            Save(False)
        End Set
    End Property

    Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
        Get
            Return Enums.HeirarchyLevel.Library
        End Get
    End Property
End Class
End Namespace
