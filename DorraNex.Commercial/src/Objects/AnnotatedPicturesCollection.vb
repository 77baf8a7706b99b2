Option Explicit On
Imports System.IO
Imports DorraNex.Common.Enums


Namespace Objects
   ''' <summary>
   ''' Pictures attached to a narrative. Adding a picture creates its item and writes its image
   ''' files in one call.
   ''' </summary>
   Public Class AnnotatedPicturesCollection
      Inherits Common.Objects.IVBaseItemsCollection

#Region " Constructors "
      '=======================================================================
      '	NAME:			Constructor 
      '
      ' DESCRIPTION:	Create a new instance of the class
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	ParentItem			- the parent narrative
      '
      ' RETURNS:		none
      '=======================================================================
      Friend Sub New(ByVal ParentItem As Narrative)
         MyBase.New(ParentItem, New DataSets.NarrativePicturesDataSet, Nothing)
      End Sub
#End Region

#Region " Public Methods "
      '=======================================================================
      ' NAME:			IVTypeName
      '
      ' DESCRIPTION:	Get the name of this type for displaying to the user
      '=======================================================================
      Public Overrides Function IVTypeName(Optional ByVal Format As Common.Enums.IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
         Return SharedTypeName(Format)
      End Function

      '=======================================================================
      ' NAME:			SharedTypeName
      '
      ' DESCRIPTION:	Get the name of this type for displaying to the user
      '=======================================================================
      Public Shared Function SharedTypeName(Optional ByVal Format As Common.Enums.IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
         ' Choose is 1-based: 1 gives "Picture", 2 (the default) "Pictures", 3 "Picture's" and 4
         ' "AnnotatedPictures". Values outside 1 to 4 make Choose return Nothing.
         Return CStr(Choose(TypeNamePosition(Format), "Picture", "Pictures", "Picture's", "AnnotatedPictures"))
      End Function

      '=======================================================================
      '	NAME:			Add 
      '
      ' DESCRIPTION:	Add a new AnnotatedPicture to the collection given just
      '             the file name
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	PictureFileName		- the name of the picture file
      '-----------------------------------------------------------------------
      ' RETURNS:		Reference to the new AnnotatedPicture
      '=======================================================================
      Public Overloads Function Add(ByVal PictureFileName As String, Optional ByVal Position As Integer = -1) As AnnotatedPicture
         ' The picture name is the file name without its last extension. For example,
         ' "Roof.old.jpg" gives "Roof.old", and a name with no extension is used whole.
         Dim File As FileInfo = New FileInfo(PictureFileName)
         Dim PictureName As String = File.Name.Substring(0, File.Name.Length - File.Extension.Length)
         Return Add(PictureName, PictureFileName, Position)
      End Function

      '=======================================================================
      '	NAME:			Add 
      '
      ' DESCRIPTION:	Add a new AnnotatedPicture to the collection
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	PictureFileName		- the name of the picture file
      '-----------------------------------------------------------------------
      ' RETURNS:		Reference to the new AnnotatedPicture
      '=======================================================================
      Public Overloads Function Add(ByVal PictureName As String, ByVal PictureFileName As String, Optional ByVal Position As Integer = -1) As AnnotatedPicture
         Dim File As FileInfo = New FileInfo(PictureFileName)
         ' This check runs before anything is added, so a missing file throws
         ' FileNotFoundException and leaves the collection unchanged.
         If (Not File.Exists) Then
            Throw New FileNotFoundException
         End If
         Return Add(PictureName, CType(BriroZo.Utils.GDI.CacheImageFileInMemory(PictureFileName), Image), Position)
      End Function

      '=======================================================================
      '	NAME:			Add 
      '
      ' DESCRIPTION:	Add a new AnnotatedPicture to the collection
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	PictureFile		- the picture to add
      '-----------------------------------------------------------------------
      ' RETURNS:		Reference to the new AnnotatedPicture
      '=======================================================================
      Public Overloads Function Add(ByVal PictureName As String, ByVal PictureFile As Image, Optional ByVal Position As Integer = -1) As AnnotatedPicture
         ' The entry is added before its files are written, so an exception from CreateImageFile
         ' leaves the new entry in the collection without image files.
         Dim Key As String = MyBase.Add(PictureName, Position)
         Dim NewImageRefs As AnnotatedPicture = Item(Key)
         NewImageRefs.CreateImageFile(PictureFile)
         ' Same rule as AnnotatedPicture.Save: when ChainType is Self, the parent narrative is
         ' marked selected and saved, here only after the files exist.
         If (NewImageRefs.ChainType = Common.Enums.ChainTypeEnum.Self) Then
            With NewImageRefs.Parent
               .Selected = True
               .Save()
            End With
         End If
         Return NewImageRefs
      End Function

      '=======================================================================
      '	NAME:			Item 
      '
      ' DESCRIPTION:	Get a AnnotatedPicture object from the collection
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	Index				- the position of the 
      '									  AnnotatedPicture object to get
      '-----------------------------------------------------------------------
      '	RETURNS:		AnnotatedPicture instance
      '=======================================================================
      Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As AnnotatedPicture
         Get
            Return DirectCast(MyBase.Item(Index), AnnotatedPicture)
         End Get
      End Property

      '=======================================================================
      '	NAME:			Item 
      '
      ' DESCRIPTION:	Get a AnnotatedPicture object from the collection
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	Key				- the key of the 
      '									  AnnotatedPicture object to get
      '-----------------------------------------------------------------------
      '	RETURNS:		AnnotatedPicture instance
      '=======================================================================
      Default Public Shadows ReadOnly Property Item(ByVal Key As String) As AnnotatedPicture
         Get
            Return DirectCast(ItemWorker(Key), AnnotatedPicture)
         End Get
      End Property

      '=======================================================================
      '	NAME:			ItemWorker 
      '
      ' DESCRIPTION:	Get a AnnotatedPicture instance
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	Key				- key of the requested
      '									  AnnotatedPicture object
      '-----------------------------------------------------------------------
      ' RETURNS:		AnnotatedPicture instance
      '=======================================================================
      Protected Overrides Function ItemWorker(ByVal Key As String) As Common.Objects.IVBaseItem
         ' A new AnnotatedPicture is made only when the weak reference lookup returns none.
         ' Otherwise the existing instance for the key is returned.
         Dim ItemRef As AnnotatedPicture = DirectCast(ItemWeakRefs.GetExistingReference(Key), AnnotatedPicture)
         If (ItemRef Is Nothing) Then
            ItemRef = New AnnotatedPicture(Me, Key)
         End If
         Return ItemRef
      End Function
#End Region

#Region " Protected Methods "
      '=======================================================================
      ' NAME:			LibraryOrderFile
      '
      ' DESCRIPTION:	File used to store the ordering of the 
      '             pictures
      '=======================================================================
      Protected Overrides ReadOnly Property LibraryOrderFile() As String
         Get
            ' Built from the path of this collection's DataFile, so moving the data file changes
            ' which order file is read.
            Return "\Items" & BriroZo.IO.GetPathTail(DataFile.FullName, 6)
         End Get
      End Property
#End Region

#Region " Public Properties "

      '------------------------------------------------------------------------
      ' NAME:			Parent
      '
      ' DESCRIPTION:	Reference to the parent narrative of this instance
      '------------------------------------------------------------------------
      Public Shadows ReadOnly Property Parent() As Narrative
         Get
            ' Narrative-typed view of the base Parent. DirectCast throws if the parent is of
            ' another type.
            Return DirectCast(MyBase.Parent, Narrative)
         End Get
      End Property
#End Region

   End Class


End Namespace
