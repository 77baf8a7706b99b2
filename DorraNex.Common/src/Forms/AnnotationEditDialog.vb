' Editor for one image row, opened only through the shared Display method because the constructor
' is private. On load, m_Orig is filled from the file path held in Caption for a new row, or from
' the stored OriginalImageData bytes otherwise. The rotate buttons change m_Orig in place, and
' ZoomImage redraws the preview after each change. Save writes the caption, the JPEG original and
' a thumbnail back to the same row, and empties the annotation and composite data.
Imports BriroZo
Imports BriroZo.Enums
Imports BriroZo.Utils.GDI

Namespace Forms
Public Class AnnotationEditDialog

#Region " Enums "
    Public Enum AnnotationEditActionEnum
        Cancel
        Save
    End Enum
#End Region

#Region " Class Level Variables "
    Private m_Item As DataRow
    Private m_Mode As EditModeEnum
    ''' <summary>
    ''' Working full-size image. The preview, the saved original and the thumbnail are all derived
    ''' from it.
    ''' </summary>
    Private m_Orig As Image
#End Region

#Region " Constructor / Destructor "
    Private Sub New(ByVal Item As DataRow, ByVal Mode As EditModeEnum)
        MyBase.New()
        InitializeComponent()
        m_Item = Item
        m_Mode = Mode
    End Sub
#End Region

#Region " Public Properties "
#End Region

#Region " Public Methods "
    Public Shared Function Display(ByVal Item As DataRow, ByVal Mode As EditModeEnum, Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim dlg As New AnnotationEditDialog(Item, Mode)
        Return Utils.UI.Forms.Display(dlg, ParentForm)
    End Function
#End Region

#Region " Private Methods "
#End Region

#Region " Event Handlers "
    Private Sub AnnotationEditDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_Mode = EditModeEnum.New Then 'no image data, create a selection rectangle
            ' For a new row, Caption holds a file path. The file is loaded shrunk to fit 800 by
            ' 800, and the caption box defaults to its file name without extension.
            m_Orig = LoadImageResized(CType(m_Item.Item("Caption"), String), 800, 800, ResizeModeEnum.Fit, ImageResizeQuality.High)
            txtCaption.Text = System.IO.Path.GetFileNameWithoutExtension(CType(m_Item.Item("Caption"), String))
        Else
            m_Orig = CreateImageFromByteArray(CType(m_Item.Item("OriginalImageData"), Byte()))
            ' A null caption leaves the text box as designed.
            If Not m_Item.IsNull("Caption") Then txtCaption.Text = CType(m_Item.Item("Caption"), String)
        End If
        ZoomImage()
    End Sub

    Private Sub btnRotateLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRotateLeft.Click
        ' RotateFlip changes m_Orig itself, so turns accumulate and are what gets saved.
        m_Orig.RotateFlip(RotateFlipType.Rotate270FlipNone)
        ZoomImage()
    End Sub

    Private Sub btnRotateRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRotateRight.Click
        m_Orig.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ZoomImage()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes a form shown modally.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim blank As Byte() = New Byte() {}
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        If txtCaption.Text.Trim.Length = 0 Then
            m_Item.Item("Caption") = Nothing
        Else
            m_Item.Item("Caption") = txtCaption.Text.Trim
        End If

        ' The possibly rotated image is re-encoded as JPEG, and the thumbnail is fitted to 80 by
        ' 80 from it.
        m_Item.Item("OriginalImageData") = CreateByteArrayFromImage(m_Orig, Imaging.ImageFormat.Jpeg)
        m_Item.Item("ThumbnailData") = CreateByteArrayFromImage(ResizeImage(m_Orig, 80, 80, ResizeModeEnum.Fit, ImageResizeQuality.High), Imaging.ImageFormat.Jpeg)

        ' Earlier markup and the composite are cleared to empty arrays, since they were made over
        ' a base image that may now be rotated or replaced.
        m_Item.Item("AnnotationData") = blank
        m_Item.Item("CompositeImageData") = blank

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
#End Region

#Region " Private Methods "
    Private Sub ZoomImage()
        ' Scales the longer side to the picture box: width for landscape or square images, height
        ' for portrait ones. Min caps the ratio at 1 so small images are never enlarged. A
        ' 1600x1200 image in a 400-wide box gives ratio 0.25 and a 400x300 preview, while a
        ' 200x100 image gives ratio 2, capped to 1, and stays 200x100.
        Dim ratio As Decimal = System.Convert.ToDecimal(1)
        If m_Orig.Width >= m_Orig.Height Then 'landscape image
            ratio = New Decimal(picMain.Width / m_Orig.Width)
        ElseIf m_Orig.Width < m_Orig.Height Then 'portrait image
            ratio = New Decimal(picMain.Height / m_Orig.Height)
        End If

        'calculate how much to resize it
        Dim newWidth As Integer = System.Convert.ToInt32(m_Orig.Width * Math.Min(ratio, 1))
        Dim newHeight As Integer = System.Convert.ToInt32(m_Orig.Height * Math.Min(ratio, 1))

        'resize and return the picture
        picMain.Image = ResizeImage(m_Orig, newWidth, newHeight, ResizeModeEnum.Fit, ImageResizeQuality.High)
    End Sub
#End Region
End Class
End Namespace
