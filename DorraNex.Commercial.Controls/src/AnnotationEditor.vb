' A modal dialog for preparing a picture before it is stored as an annotated picture, opened only
' through the two shared Display functions. One path builds a new picture from an image file,
' resized to 640x480, to be added to a collection at a given position. The other edits an existing
' picture loaded from its original file. Rotations change the working image in place and redraw
' the viewer. Save goes to SaveNew or SaveExisting depending on m_IsNew, and on success sets
' DialogResult to OK, which closes the dialog; the AnnotatedPicture property then returns the
' added or edited picture.
Imports System.IO

Public Class AnnotationEditor

#Region " Local Data "

    ''' <summary>
    ''' Insertion position handed to the collection's Add; set to -1 in edit mode, where it is not
    ''' read.
    ''' </summary>
    Private m_Position As Integer
    ''' <summary>
    ''' Set only by the new-picture constructor and Nothing in edit mode, so SaveNew must run only
    ''' while m_IsNew is True.
    ''' </summary>
    Private m_Items As Objects.AnnotatedPicturesCollection
    Private _AnnotatedPicture As Objects.AnnotatedPicture
    ''' <summary>
    ''' Working image shown in the viewer and rotated in place; every image file written on save is
    ''' derived from it.
    ''' </summary>
    Private _OriginalImage As Image
    ''' <summary>
    ''' Picks the save path and becomes False after a successful add, so any further save updates
    ''' the picture instead of adding it again.
    ''' </summary>
    Private m_IsNew As Boolean

#End Region

#Region " Class Initializations "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub New(ByVal items As Objects.AnnotatedPicturesCollection, ByVal Position As Integer, ByVal FileName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        m_Position = Position
        m_Items = items

        _AnnotatedPicture = Nothing
        _OriginalImage = BriroZo.Utils.GDI.ResizeImage(FileName, 640, 480)
        m_IsNew = True
        ' For example, "C:\pics\beach.jpg" gives "beach". Setting the text here also raises
        ' TextChanged, which enables Save.
        tbPictureName.Text = Path.GetFileNameWithoutExtension(FileName)

    End Sub

    ''' <summary>
    ''' Edit mode needs no collection or position, because SaveExisting updates the picture object
    ''' itself.
    ''' </summary>
    Private Sub New(ByVal pict As Objects.AnnotatedPicture)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        m_Position = -1
        m_Items = Nothing

        _AnnotatedPicture = pict
        _OriginalImage = BriroZo.Utils.GDI.CacheImageFileInMemory(_AnnotatedPicture.OriginalFileName)
        m_IsNew = False
        tbPictureName.Text = _AnnotatedPicture.Name
    End Sub

#End Region

#Region " Private Methods "

    Private Sub RotateImage(ByVal RotateFlipType As System.Drawing.RotateFlipType)
        _OriginalImage.RotateFlip(RotateFlipType)
        RenderImage()
    End Sub

    Private Sub RenderImage()
        With picviewMain
            ' Clearing the image first makes the viewer accept the same, now rotated, object as a
            ' new image.
            .Image = Nothing
            .Image = _OriginalImage
        End With
    End Sub

    Private Sub SaveNew()

        Try
            _AnnotatedPicture = m_Items.Add(tbPictureName.Text.Trim, _OriginalImage, m_Position)
        Catch ex As DorraNex.Common.Exceptions.NameInUseException
            ' On a name clash the early return leaves DialogResult unset, so the dialog stays open
            ' for a different name.
            MessageBox.Show(ex.Message, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End Try

        With _AnnotatedPicture
            .UpdateImageFile(BriroZo.Utils.GDI.ResizeImage(_OriginalImage, 640, 480), Objects.AnnotatedPicture.ImageFileType.WebFull)
            .UpdateImageFile(BriroZo.Utils.GDI.ResizeImage(_OriginalImage, 96, 96), Objects.AnnotatedPicture.ImageFileType.Thumbnail)
        End With

        m_IsNew = False

        Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub SaveExisting()
        With _AnnotatedPicture
            .Name = tbPictureName.Text.Trim


            ' The copy is the source for the web and thumbnail files, while the working image
            ' itself is written as the Original file.
            Dim bmp As New Bitmap(_OriginalImage)

            .UpdateImageFile(_OriginalImage, Objects.AnnotatedPicture.ImageFileType.Original)
            .UpdateImageFile(bmp, Objects.AnnotatedPicture.ImageFileType.WebFull)
            .UpdateImageFile(BriroZo.Utils.GDI.ResizeImage(bmp, 96, 96), Objects.AnnotatedPicture.ImageFileType.Thumbnail)

        End With

        Me.DialogResult = DialogResult.OK
    End Sub


#End Region

#Region " Public Properties "

    Public ReadOnly Property AnnotatedPicture() As Objects.AnnotatedPicture
        Get
            Return _AnnotatedPicture
        End Get
    End Property

#End Region

#Region " Form Event Handlers "

    Private Sub AnnotationEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MinimumSize = New Size(526, 478)
        RenderImage()
    End Sub

    Private Sub AnnotationEditor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Enter closes the form just as Escape does, without saving; other keys are marked
        ' unhandled and pass on.
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                Me.Close()
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub hotSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hotSave.Click
        If m_IsNew Then
            SaveNew()
        Else
            SaveExisting()
        End If

    End Sub

    Private Sub tbPictureName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPictureName.TextChanged
        ' Save is enabled only when the name is not blank after trimming, which matches the
        ' trimmed name that gets stored.
        hotSave.Enabled = tbPictureName.Text.Trim.Length <> 0
    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        Dim cd As New ColorDialog

        If cd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            btnColor.BackColor = cd.Color
        End If
        ' Moves focus back to the annotate button after the color dialog closes.
        btnAnnotate.Select()
    End Sub

    Private Sub btnRotCrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotLeft.Click, btnRotRight.Click
        ' Select Case True runs the first branch whose sender test holds; Rotate270 turns the
        ' image left, Rotate90 turns it right.
        Select Case True
            Case sender Is btnRotLeft
                RotateImage(RotateFlipType.Rotate270FlipNone)
            Case sender Is btnRotRight
                RotateImage(RotateFlipType.Rotate90FlipNone)
        End Select
    End Sub

#End Region

#Region " Public Shared Functions "

    Public Shared Function Display(ByVal items As Objects.AnnotatedPicturesCollection, ByVal index As Integer, ByVal path As String, Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim editor As New AnnotationEditor(items, index, path)
        If ParentForm IsNot Nothing Then
            editor.StartPosition = FormStartPosition.CenterParent
            Return editor.ShowDialog(ParentForm)
        Else
            editor.StartPosition = FormStartPosition.CenterScreen
            Return editor.ShowDialog
        End If
    End Function

    ''' <summary>
    ''' Unlike the other overload, this one does not set StartPosition, so the dialog opens at the
    ''' form's designer default.
    ''' </summary>
    Public Shared Function Display(ByVal AnnotatedPicture As Objects.AnnotatedPicture, Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim editor As New AnnotationEditor(AnnotatedPicture)
        If ParentForm IsNot Nothing Then
            Return editor.ShowDialog(ParentForm)
        Else
            Return editor.ShowDialog
        End If
    End Function

#End Region

#Region "Annotation"
    Private Sub btnAnnotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnotate.Click
        Dim rectangle As New Rectangle(100, 100, 100, 100)
        Dim color As Color = System.Drawing.Color.White

    End Sub
#End Region

    Private Sub picviewMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
