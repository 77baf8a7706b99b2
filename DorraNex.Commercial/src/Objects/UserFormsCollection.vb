' Stores user forms as rich-text items listed in a data set under a Forms folder of the parent
' item, with a Selected flag kept in each row. Adding a form creates the row through MyBase.Add
' and then sets its content. After each data refresh, missing Selected values are filled with
' False, so the Boolean getter can read every row.
Imports BriroZo.IO
Imports DorraNex.Common.Enums
Imports Microsoft.VisualBasic.FileIO

Namespace Objects
    Public Class UserFormsCollection
        Inherits IVBaseItemsCollection

        ''' <summary>
        ''' The parent may be any IVBaseItem. "Forms" matches the subfolder that Library.Initialize
        ''' creates.
        ''' </summary>
        Friend Sub New(ByVal Parent As IVBaseItem)
            MyBase.New(Parent, New DataSets.UserFormsDataSet, "Forms")
        End Sub
        Public Overrides Function IVTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return SharedTypeName(Format)
        End Function
        Public Overloads Shared Function SharedTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return Choose(TypeNamePosition(Format), "User Form", "User Forms", "User Form's", "Forms")
        End Function

        Public Overloads Function Add(ByVal FormName As String, Optional ByVal Position As Integer = -1, Optional ByVal Content As String = Nothing) As UserForm
            Dim CurrItemKey As String
            CurrItemKey = MyBase.Add(FormName, Position)
            Dim NewFormItem As UserForm = Item(CurrItemKey)
            ' Content is assigned even when the argument was left out, so the new form then gets
            ' Nothing as its content.
            NewFormItem.Content = Content
            Return NewFormItem
        End Function
        Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Objects.UserForm
            Get
                Return MyBase.Item(Index)
            End Get
        End Property
        Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Objects.UserForm
            Get
                Return ItemWorker(Key)
            End Get
        End Property
        Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
            Dim CurrItem As UserForm
            CurrItem = ItemWeakRefs.GetExistingReference(Key)
            If CurrItem Is Nothing Then CurrItem = New UserForm(Me, Key)
            Return CurrItem
        End Function
        Protected Overrides ReadOnly Property LibraryOrderFile() As String
            Get
                Return "\Forms" & GetPathTail(DataFile, 1)
            End Get
        End Property

        ''' <summary>
        ''' Fills DBNull Selected values after the base reload, then calls AcceptChanges so those
        ''' fills count as the loaded state rather than pending edits.
        ''' </summary>
        Public Overrides Sub RefreshData()
            MyBase.RefreshData()
            Dim dr As DataRow
            For Each dr In DataTable.Rows
                If dr("Selected") Is DBNull.Value Then
                    dr("Selected") = False
                End If
            Next
            DataTable.AcceptChanges()
        End Sub

    End Class
    Public Class UserForm
        Inherits RichTextItem

        Friend Sub New(ByVal ContainingCollection As UserFormsCollection, ByVal Key As String)
            MyBase.New(ContainingCollection, Key)
        End Sub
        Public Function ContainingCollection() As UserFormsCollection
            Return MyBase.ContainingCollection
        End Function
        ''' <summary>
        ''' Unit and Library both return ParentWorker, the collection's parent, typed as Unit or as
        ''' Library.
        ''' </summary>
        Public ReadOnly Property Unit() As Objects.Unit
            Get
                Return Me.ParentWorker()
            End Get
        End Property
        Public ReadOnly Property Library() As Library
            Get
                Return Me.ParentWorker()
            End Get
        End Property
        ''' <summary>
        ''' Reads the row's selected column, which RefreshData has set to False wherever it was
        ''' DBNull; the setter saves with Force False.
        ''' </summary>
        Public Property Selected() As Boolean
            Get
                Return DataRow("selected")
            End Get
            Set(ByVal value As Boolean)
                DataRow("selected") = value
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
