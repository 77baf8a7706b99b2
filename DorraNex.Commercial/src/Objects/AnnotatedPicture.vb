Option Explicit On
Option Strict On
Namespace Objects
   ''' <summary>
   ''' One picture of a narrative. Its files sit together in the item's Directory: original and
   ''' composite as JPEG, thumbnail as BMP, and an annotations file.
   ''' </summary>
   Public Class AnnotatedPicture
      Inherits Common.Objects.IVBaseItem

#Region " Constructors "
      '=======================================================================
      '	NAME:			Constructor 
      '
      ' DESCRIPTION:	Create a new instance of the class
      '-----------------------------------------------------------------------
      '	ARGUMENTS:	ContainingCollection	- the owning pictures collection
      '             Key					- the key of the picture
      '
      ' RETURNS:		none
      '=======================================================================
      Friend Sub New(ByVal ContainingCollection As AnnotatedPicturesCollection, ByVal Key As String)
         MyBase.New(ContainingCollection, Key)
      End Sub
#End Region

#Region " Shared Data "
      Private Const MAIN_SIZE As Integer = 1200 ' size of main composite annotated pic
      ''' <summary>
      ''' Used for both width and height, giving a 96 by 96 bound.
      ''' </summary>
      Private Const THUMB_SIZE As Integer = 96 ' size of thumbnail in thumbnails grid (pixels)
      ''' <summary>
      ''' Each name starts with a backslash because the path properties append it straight onto
      ''' Directory.FullName.
      ''' </summary>
      Public Const ANNOT_NAME As String = "\Annotated.mdp"
      Public Const COMPS_NAME As String = "\Composite.jpg"
      Public Const ORIGL_NAME As String = "\Original.jpg"
      Public Const THUMB_NAME As String = "\Thumbnail.bmp"
#End Region

#Region " Private Methods "
      ''' <summary>
      ''' Annotated has no case here, so asking to save it writes nothing. Image.Save replaces an
      ''' existing file of the same name.
      ''' </summary>
      Private Sub SaveImageToDisk(ByVal Source As Image, ByVal FileType As ImageFileType)
         With Source
            Select Case FileType
               Case ImageFileType.Original
                  .Save(Me.OriginalFileName, Imaging.ImageFormat.Jpeg)
               Case ImageFileType.Composite
                  .Save(Me.CompositeFileName, Imaging.ImageFormat.Jpeg)
               Case ImageFileType.Thumbnail
                  .Save(Me.ThumbnailFileName, Imaging.ImageFormat.Bmp)
            End Select
         End With
      End Sub  ' SaveImageToDisk
#End Region

#Region " Friend Methods "
      '===============================================================================
      ' NAME:			CreateImageFile
      '
      ' DESCRIPTION:	Creates image files for the original, thumbnail, and
      '             composite images
      '-------------------------------------------------------------------------------
      ' PARAMETERS:	Source			- the source image
      '-------------------------------------------------------------------------------
      ' RETURNS:		Nothing
      '===============================================================================
      Friend Sub CreateImageFile(ByVal Source As Image)
         ' At first the original and the composite are the same 640 by 640 resize of the source,
         ' and the composite can later be replaced through UpdateImageFile. No annotations file is
         ' written here.
         SaveImageToDisk(BriroZo.Utils.GDI.ResizeImage(Source, 640, 640), ImageFileType.Original)
         SaveImageToDisk(BriroZo.Utils.GDI.ResizeImage(Source, 640, 640), ImageFileType.Composite)
         SaveImageToDisk(BriroZo.Utils.GDI.ResizeImage(Source, AnnotatedPicture.THUMB_SIZE, AnnotatedPicture.THUMB_SIZE), ImageFileType.Thumbnail)
      End Sub  ' CreateImageFile

      '===============================================================================
      ' NAME:			UpdateImageFile
      '
      ' DESCRIPTION:	Update an image that was cropped or otherwise worked on
      '-------------------------------------------------------------------------------
      Public Sub UpdateImageFile(ByVal Picture As Image, ByVal FileType As ImageFileType)
         ' Every type other than Thumbnail is written at 640 by 640. Annotated is resized too, but
         ' SaveImageToDisk then ignores it.
         Dim Size As Size = New Size(640, 640)
         If (FileType = ImageFileType.Thumbnail) Then
            Size = New Size(AnnotatedPicture.THUMB_SIZE, AnnotatedPicture.THUMB_SIZE)
         End If
         SaveImageToDisk(BriroZo.Utils.GDI.ResizeImage(Picture, Size), FileType)
      End Sub  ' UpdateImageFile
#End Region

#Region " Enum "
      ''' <summary>
      ''' Annotated names a file (ANNOT_NAME) that SaveImageToDisk never writes.
      ''' </summary>
      Public Enum ImageFileType
         Annotated
         Composite
         Original
         Thumbnail
         ' The picture's web-sized copy, kept in the composite file.
         WebFull = Composite
      End Enum
#End Region

#Region " Public Properties "
      '===============================================================================
      ' NAME:			Image
      '
      ' DESCRIPTION:	Get the composite image
      '===============================================================================
      Public ReadOnly Property Image() As Image
         Get
            ' Each read loads the composite from disk and returns a new Bitmap that the caller
            ' owns. Any failure, such as a missing or unreadable file, returns Nothing.
            Dim SourceImage As Image = Nothing
            Try
               SourceImage = Bitmap.FromFile(Me.CompositeFileName)
               ' Bitmap.FromFile keeps its file locked while the image lives. Copying into a new
               ' Bitmap and disposing the loaded one releases the lock, so the composite can be
               ' overwritten later.
               Return New Bitmap(SourceImage)
            Catch ex As Exception
               Return Nothing
            Finally
               If SourceImage IsNot Nothing Then
                  SourceImage.Dispose()
               End If
            End Try
         End Get
      End Property

      '===============================================================================
      ' NAME:		  AnnotationsFileName
      '
      ' DESCRIPTION:	the name of the file containing the annotations associated
      '             with this picture
      '===============================================================================
      Public ReadOnly Property AnnotationsFileName() As String
         Get
            ' For a Directory of "...\P1" this gives "...\P1\Annotated.mdp". The other three file
            ' names follow the same pattern.
            Return System.IO.Path.Combine(Me.Directory.FullName, AnnotatedPicture.ANNOT_NAME.TrimStart("\"c))
         End Get
      End Property

      '===============================================================================
      ' NAME:		  CompositeFileName
      '
      ' DESCRIPTION:	the name of the file containing the composite picture
      '===============================================================================
      Public ReadOnly Property CompositeFileName() As String
         Get
            Return System.IO.Path.Combine(Me.Directory.FullName, AnnotatedPicture.COMPS_NAME.TrimStart("\"c))
         End Get
      End Property

      '===============================================================================
      ' NAME:		  OriginalFileName
      '
      ' DESCRIPTION:	the name of the file containing the original picture
      '===============================================================================
      Public ReadOnly Property OriginalFileName() As String
         Get
            Return System.IO.Path.Combine(Me.Directory.FullName, AnnotatedPicture.ORIGL_NAME.TrimStart("\"c))
         End Get
      End Property

      '===============================================================================
      ' NAME:			ThumbnailFileName
      '
      ' DESCRIPTION:	the name of the file containing the thumbnail image
      '===============================================================================
      Public ReadOnly Property ThumbnailFileName() As String
         Get
            Return System.IO.Path.Combine(Me.Directory.FullName, AnnotatedPicture.THUMB_NAME.TrimStart("\"c))
         End Get
      End Property

      '------------------------------------------------------------------------
      '	NAME:		ContainingCollection 
      '
      ' DESCRIPTION:	Get a reference to the pictures collection that owns
      '               the instance
      '------------------------------------------------------------------------
      Public Shadows Function ContainingCollection() As AnnotatedPicturesCollection
         Return DirectCast(MyBase.ContainingCollection, AnnotatedPicturesCollection)
      End Function

      '------------------------------------------------------------------------
      '	NAME:		Narrative
      '
      ' DESCRIPTION:	Get a reference to the narrative that parents this picture
      '------------------------------------------------------------------------
      Public ReadOnly Property Narrative() As Narrative
         Get
            ' Same result as Parent. DirectCast throws if the parent is not a Narrative.
            Return DirectCast(ParentWorker(), Narrative)
         End Get
      End Property

      '------------------------------------------------------------------------
      '	NAME:		Parent 
      '
      ' DESCRIPTION:	Get the parent of this Picture
      '-----------------------------------------------------------------------
      '	RETURNS:		Narrative instance
      '------------------------------------------------------------------------
      Public Overloads ReadOnly Property Parent() As Narrative
         Get
            Return DirectCast(ParentWorker(), Narrative)
         End Get
      End Property

      '=======================================================================
      ' NAME:			HeirarchyLevel
      '
      ' DESCRIPTION:	Get the level within the heirarchy where the picture belongs
      '=======================================================================
      Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
         Get
            ' Pictures report the level of the narrative that holds them.
            Return Enums.HeirarchyLevel.Narrative
         End Get
      End Property
#End Region

#Region " Public Methods "
      '=======================================================================
      ' NAME:		  Save
      '
      ' DESCRIPTION:	Save the item to disk
      '=======================================================================
      Public Overrides Sub Save(Optional ByVal Force As Boolean = True)
         ' When ChainType is Self, the parent narrative is marked selected and saved before this
         ' item is saved. Force defaults to True here, unlike the Save(False) calls made by
         ' Building.
         If (Me.ChainType = Common.Enums.ChainTypeEnum.Self) Then
            With Me.Parent
               .Selected = True
               .Save()
            End With
         End If
         MyBase.Save(Force)
      End Sub
#End Region

   End Class

End Namespace
