Option Compare Text
Option Explicit On
Option Infer Off
Option Strict On

Namespace DAL
Partial Class AffiliationsAccess
  Public Class AffiliationsCollection
    Inherits Collections.IVTypedRootCollection(Of AffiliationsDataTable, AffiliationsRow, AffiliationsAccessTableAdapters.AffiliationsTableAdapter)

    Public Sub New()
      ' The parameterless constructor loads at once. Use New(False) to construct without loading.
      Me.New(True)
    End Sub

    Public Sub New(ByVal AutoLoad As Boolean)
      MyBase.New("Affiliation", "Affiliations", "Affiliation's", "Affiliations")
      If AutoLoad Then
        Me.Load(False)
      End If
    End Sub

    ''' <summary>
    ''' Adds one affiliation per picture file, placed after the current one, captioned with the file's
    ''' name, with its image and an 80 by 80 thumbnail, and saves them. The rows are read anew first:
    ''' the list ticks, renames and deletes them through the thumbnails.
    ''' </summary>
    Public Sub ImportPictures(ByVal FileNames As String())
      Load(False)
      For Each FileName As String In FileNames
        Dim Row As AffiliationsRow = CreateNewRow()
        Row.Caption = System.IO.Path.GetFileNameWithoutExtension(FileName)
        Row.Selected = False
        Using Img As Image = Image.FromFile(FileName)
          Row.ImageData = BriroZo.Utils.GDI.CreateByteArrayFromImage(Img, Imaging.ImageFormat.Jpeg)
          Row.ThumbnailData = BriroZo.Utils.GDI.CreateByteArrayFromImage(BriroZo.Utils.GDI.ResizeImage(Img, 80, 80, BriroZo.Enums.ResizeModeEnum.Fit, BriroZo.Enums.ImageResizeQuality.HighQuality), Imaging.ImageFormat.Jpeg)
        End Using
        AddRow(Row)
      Next
      Save()
    End Sub

  End Class

  Public Class AffiliationsThumbnailsCollection
    Inherits Collections.IVTypedRootCollection(Of AffiliationThumbnailsDataTable, AffiliationThumbnailsRow, AffiliationsAccessTableAdapters.AffiliationThumbnailsTableAdapter)

    ''' <summary>
    ''' Unlike AffiliationsCollection, this class has no parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal AutoLoad As Boolean)
      MyBase.New("Affiliation", "Affiliations", "Affiliation's", "AffiliationThumbnails")
      If AutoLoad Then
        Me.Load(False)
      End If
    End Sub

    ''' <summary>
    ''' Always throws InvalidOperationException naming the runtime type, so no new record can be
    ''' created through the thumbnail collection.
    ''' </summary>
    Protected Overrides Function CreateNewRow_Implementation() As System.Data.DataRow
      Throw New InvalidOperationException(String.Format("CreateNewRow is not supported for collections of type '{0}'", Me.GetType.Name))
    End Function

  End Class

End Class
End Namespace
