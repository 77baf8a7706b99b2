' Option Compare Text makes the name match in LastAccessedLibrary case-insensitive. The partial
' class adds collection wrappers over the library tables and a shared branch lookup.
' LibrariesCollection is the root collection and remembers the user's current library by name in
' CommonOptions. The child collections (categories, components, narratives, pictures, sections)
' stamp each new row's Parent_ID from the collection's ParentID so that it joins the loaded
' parent. The thumbnail collection refuses to create rows.
Option Compare Text

Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Exception
Imports System.Environment
Imports DorraNex.Common
Imports BriroZo.DAL.VirtualColumns
Imports DorraNex.Common.Libraries
Imports DorraNex.Common.LibraryPicker
Imports DorraNex.Common.Enums
Imports DorraNex.Common.Controls
Imports DorraNex.Common.DAL
Imports BriroZo
Imports DorraNex.Common.CommonConversions
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.UserOptions

Partial Class LibraryAccess

  ''' <summary>
  ''' Returns the row only when the query yields exactly one. Zero rows, or two or more, both give
  ''' Nothing, so callers must handle Nothing.
  ''' </summary>
  Public Shared Function GetItemBranch(ByVal Level As Enums.HeirarchyLevelEnum, ByVal ID As Integer) As LibraryItemBranchRow
    ' Because the variable is Static, the adapter is built on the first call and reused on every
    ' later call.
    Static LibraryItemBranchTA As New LibraryAccessTableAdapters.LibraryItemBranchTableAdapter
    Dim DT As LibraryItemBranchDataTable = LibraryItemBranchTA.GetData(Level, ID)
    If DT.Rows.Count = 1 Then
      Return DT.Rows(0)
    Else
      Return Nothing
    End If
  End Function

  Public Class LibrariesCollection
    Inherits IVTypedRootCollection(Of LibrariesDataTable, LibrariesRow, LibraryAccessTableAdapters.LibrariesTableAdapter)

    Const c_DefaultLibraryKey As String = "DefaultLibrary"

    Sub New()
      MyBase.New("Library", "Libraries", "Library's", "Libraries")
    End Sub

    ''' <summary>
    ''' With AutoLoad True, rows are loaded at once through Load(False). Otherwise the caller must
    ''' load before reading LastAccessedLibrary, because an empty collection makes its getter clear
    ''' the stored name.
    ''' </summary>
    Sub New(ByVal AutoLoad As Boolean)
      'Runs the new sub without parameters which calls the new sub with parameters
      Me.New()
      If AutoLoad = True Then
        Load(False)
      End If
    End Sub

    ''' <summary>
    ''' The option stores only the library name, not the row, so the choice survives reloads and new
    ''' collection instances. The getter also writes to CommonOptions, so reading it can change the
    ''' saved option.
    ''' </summary>
    Public Property LastAccessedLibrary() As LibrariesRow
      Get
        Dim LastAccessedLibraryName As String = CommonOptions.LastAccessedLibraryName
        ' Rows are scanned in order and the first name match wins. Under Option Compare Text, a
        ' stored "main" matches a row named "Main".
        If LastAccessedLibraryName IsNot Nothing Then
          For Each [Lib] As Residential.DAL.LibraryAccess.LibrariesRow In Rows
            If [Lib].Name = LastAccessedLibraryName Then
              Return [Lib]
            End If
          Next
        End If

        ' If there is no stored name or no row matches it, the first row is used and its name is
        ' saved. For example, if the stored name is "Old" but the rows are "A" and "B", then "A"
        ' is returned and saved.
        If Rows.Count > 0 Then
          Dim FirstLibrary As LibrariesRow = Rows(0)
          CommonOptions.LastAccessedLibraryName = FirstLibrary.Name
          Return FirstLibrary
        Else
          ' With no rows, the remembered name is erased. A later load will then not restore the
          ' earlier choice.
          CommonOptions.LastAccessedLibraryName = Nothing
          Return Nothing
        End If
      End Get
      Set(ByVal value As LibrariesRow)
        ' Setting Nothing clears the option, so the next get falls back to the first row.
        If Value IsNot Nothing Then
          CommonOptions.LastAccessedLibraryName = Value.Name
        Else
          CommonOptions.LastAccessedLibraryName = Nothing
        End If
      End Set
    End Property


  End Class

  Public Class LibraryCategoriesCollection
    Inherits IVTypedChildCollection(Of LibraryCategoriesDataTable, LibraryCategoriesRow, LibraryAccessTableAdapters.LibraryCategoriesTableAdapter)

    Sub New()
      MyBase.New("Category", "Categories", "Category's", "LibraryCategory")
    End Sub

    Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
      Dim NewRow As LibraryCategoriesRow = DirectCast(MyBase.CreateNewRow_Implementation(), LibraryCategoriesRow)

      ' ParentID comes from the base collection and ties the new category to its parent record.
      NewRow.Parent_ID = ParentID

      Return NewRow
    End Function

  End Class

  Public Class LibraryComponentsCollection
    Inherits IVTypedChildCollection(Of LibraryComponentsDataTable, LibraryComponentsRow, LibraryAccessTableAdapters.LibraryComponentsTableAdapter)

    Sub New()
      MyBase.New("Component", "Components", "Component's", "LibraryComponent")
    End Sub

    Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
      Dim NewRow As LibraryComponentsRow = DirectCast(MyBase.CreateNewRow_Implementation(), LibraryComponentsRow)

      ' Each new component gets the collection's ParentID.
      NewRow.Parent_ID = ParentID

      Return NewRow
    End Function

  End Class

  Public Class LibraryDocumentsCollection
    Inherits Global.DorraNex.Common.DAL.LibraryAccess.LibraryDocumentsCollectionBase(Of LibrariesRow)

    Sub New(ByVal DocumentType As DocumentType)
      MyBase.New(DocumentType)
    End Sub

  End Class

  Public Class LibraryNarrativesCollection
    Inherits IVTypedChildCollection(Of LibraryNarrativesDataTable, LibraryNarrativesRow, LibraryAccessTableAdapters.LibraryNarrativesTableAdapter)

    Sub New()
      MyBase.New("Narrative", "Narratives", "Narrative's", "LibraryNarrative")
    End Sub

    Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
      Dim NewRow As LibraryNarrativesRow = DirectCast(MyBase.CreateNewRow_Implementation(), LibraryNarrativesRow)

      ' New narratives are linked to the parent and start unselected.
      NewRow.Parent_ID = ParentID
      NewRow.Selected = False


      Return NewRow
    End Function

  End Class

  Public Class LibraryNarrativePicturesCollection
    Inherits IVTypedChildCollection(Of LibraryNarrativePicturesDataTable, LibraryNarrativePicturesRow, LibraryAccessTableAdapters.LibraryNarrativePicturesTableAdapter)

    Sub New()
      MyBase.New("Narrative Picture", "Narrative Pictures", "Narrative Picture's", "LibraryNarrativePictures")
    End Sub

    Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
      Dim NewRow As LibraryNarrativePicturesRow = DirectCast(MyBase.CreateNewRow_Implementation(), LibraryNarrativePicturesRow)

      ' Each new picture is linked through the collection's ParentID.
      NewRow.Parent_ID = ParentID

      Return NewRow
    End Function

  End Class

  Public Class LibraryNarrativePictureThumbnailsCollection
    Inherits IVTypedChildCollection(Of LibraryNarrativePictureThumbnailsDataTable, LibraryNarrativePictureThumbnailsRow, LibraryAccessTableAdapters.LibraryNarrativePictureThumbnailsTableAdapter)

    Sub New()
      MyBase.New("Picture", "Picture", "Picture's", "LibraryNarrativePictureThumbnails")
    End Sub

    Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
      ' Thumbnail rows cannot be created here. Any call to CreateNewRow on this collection throws
      ' InvalidOperationException that names the runtime type.
      Throw New InvalidOperationException(String.Format("CreateNewRow is not supported for collections of type '{0}'", Me.GetType.Name))
    End Function
  End Class

  Public Class LibrarySectionsCollection
    Inherits IVTypedChildCollection(Of LibrarySectionsDataTable, LibrarySectionsRow, LibraryAccessTableAdapters.LibrarySectionsTableAdapter)

    Sub New()
      MyBase.New("Section", "Sections", "Section's", "LibrarySection")
    End Sub

    ''' <summary>
    ''' This constructor loads immediately, so the collection is filled by the ID interpreted
    ''' according to IDType.
    ''' </summary>
    Sub New(ByVal ID As Integer, ByVal IDType As IDTypeEnum)
      Me.New()

      LoadByID(ID, IDType)
    End Sub

    Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
      Dim NewRow As LibrarySectionsRow = DirectCast(MyBase.CreateNewRow_Implementation(), LibrarySectionsRow)

      ' New sections inherit the collection's ParentID.
      NewRow.Parent_ID = ParentID

      Return NewRow
    End Function


  End Class

End Class
