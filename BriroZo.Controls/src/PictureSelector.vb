Imports System.IO
Imports BriroZo.Objects
Imports BriroZo.Utils.GDI

''' <summary>
''' User control showing one image, with a single button that switches between select and remove
''' depending on HasPicture.
''' </summary>
Public Class PictureSelector

    ' constructor
    Public Sub New()
        Me.InitializeComponent()
        Me.ActionButton.Text = c_ActionButtonSelectText
    End Sub

    ' Properties
#Region " Properties "
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property HasPicture() As Boolean
        Get
            Return Not picMain.Image Is Nothing
        End Get
    End Property

    ''' <summary>
    ''' The DefaultValue literals here must match the initial field values, or the designer will
    ''' serialize values that are really the defaults.
    ''' </summary>
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue("Select")> _
    Public Property ActionButtonSelectText() As String
        Get
            Return _ActionButtonSelectText
        End Get
        Set(ByVal Value As String)
            _ActionButtonSelectText = Value
            ' UpdateDisplay picks which of the two texts the button shows, so a change appears at
            ' once.
            UpdateDisplay()
        End Set
    End Property

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue("Remove")> _
    Public Property ActionButtonRemoveText() As String
        Get
            Return _ActionButtonRemoveText
        End Get
        Set(ByVal Value As String)
            _ActionButtonRemoveText = Value
            UpdateDisplay()
        End Set
    End Property

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue("Image Goes Here")> _
    Public Property NoImageText() As String
        Get
            Return _NoImageText
        End Get
        Set(ByVal Value As String)
            _NoImageText = Value
            Me.lblNoImage.Text = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Property NoImageTextColor() As Color
        Get
            Return Me.lblNoImage.ForeColor
        End Get
        Set(ByVal Value As Color)
            Me.lblNoImage.ForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' This colours the label that frames the image area. picMain keeps its own back colour.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    Public Property ImageBackColor() As Color
        Get
            Return Me.lblNoImage.BackColor
        End Get
        Set(ByVal Value As Color)
            Me.lblNoImage.BackColor = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(c_DefaultImagePadding)> _
    Public Property ImagePadding() As Integer
        Get
            Return _ImagePadding
        End Get
        Set(ByVal Value As Integer)
            _ImagePadding = Value
            UpdateDisplay()
        End Set
    End Property

    <System.ComponentModel.Category("Data"), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public ReadOnly Property Image() As Image
        Get
            ' This is the same instance the picture box holds. Removing or replacing the picture
            ' through DumpInMemoryImage disposes it, so callers must not keep it afterwards.
            Return Me.picMain.Image
        End Get
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(True)> _
    Public Property ConfirmRemove() As Boolean
        Get
            Return _ConfirmRemove
        End Get
        Set(ByVal Value As Boolean)
            _ConfirmRemove = Value
        End Set
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(c_DefaultMaximumImgWidth)> _
    Public Property MaximumImageWidth() As Integer
        Get
            Return _MaximumImageWidth
        End Get
        Set(ByVal Value As Integer)
            ' The maximums are read only by SelectNewFile. Changing them does not resize the
            ' current image, and LoadImage does not use them.
            _MaximumImageWidth = Value
        End Set
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(c_DefaultMaximumImgHeight)> _
    Public Property MaximumImageHeight() As Integer
        Get
            Return _MaximumImageHeight
        End Get
        Set(ByVal Value As Integer)
            _MaximumImageHeight = Value
        End Set
    End Property
#End Region

    ' Private Variables
#Region " Private Variables "
    ' Constants  
    Private Const c_ActionButtonSelectText As String = "Select"
    Private Const c_ActionButtonRemoveText As String = "Remove"
    Private Const c_SourceDefaultExtension As String = ".jpg"
    Private Const c_SourceDialogFilter As String = "All Image Files (*.jpg;*.gif;*.bmp;*.png)|*.jpg;*gif;*.bmp;*.png;*.jpeg|All Files (*.*)|*.*"
    Private Const c_InvalidDirectory As String = "Directory for specified file does not exist, or file is not a JPG"
    Private Const c_DefaultNoImageText As String = "Image Goes Here"
    Private Const c_DefaultImagePath As String = ""
    Private Const c_ConfirmRemoveMessage As String = "Are you sure you would like to remove this image?"
    Private Const c_DialogSelectTitle As String = "Select Image"
    Private Const c_ConfirmRemoveTitle As String = "Remove Image"
    Private Const c_DefaultMaximumImgWidth As Integer = 1024
    Private Const c_DefaultMaximumImgHeight As Integer = 768
    Private Const c_DefaultImagePadding As Integer = 8

    ' Variables
    Private _ActionButtonSelectText As String = c_ActionButtonSelectText
    Private _ActionButtonRemoveText As String = c_ActionButtonRemoveText
    Private _NoImageText As String = c_DefaultNoImageText
    Private _ImagePadding As Integer = c_DefaultImagePadding
    Private _ConfirmRemove As Boolean = True
    Private _MaximumImageWidth As Integer = c_DefaultMaximumImgWidth
    Private _MaximumImageHeight As Integer = c_DefaultMaximumImgHeight
#End Region

    ' Private Methods and Events
#Region " Events "
    ''' <summary>
    ''' With a picture the button removes it, and without one it selects a file. UpdateDisplay runs
    ''' in every case, including a "No" answer or a cancelled dialog.
    ''' </summary>
    Private Sub btnAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton.Click
        If Me.HasPicture Then
            ' check remove flag
            If _ConfirmRemove Then
                If MessageBox.Show(c_ConfirmRemoveMessage, c_ConfirmRemoveTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then  ' then dump the bitmap
                    Me.DumpInMemoryImage()
                End If
            Else
                Me.DumpInMemoryImage()
            End If
        Else
            ' start file dialog so the user can select a new file
            Me.SelectNewFile()
        End If

        ' then update the form to reflect
        Me.UpdateDisplay()
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnSizeChanged(e)
        ' Recentres the image on every resize. Without an image, nothing is moved.
        Me.PositionImage()
    End Sub
#End Region

    ''' <summary>
    ''' Fits the image inside the viewer less padding and a 2-pixel border allowance, keeping the
    ''' aspect ratio and never enlarging. For example, viewer 231x320 with padding 8 gives 221x310.
    ''' An image of 1024x768 is wider in ratio, so it scales by 221/1024 to 221x166. An image of
    ''' 100x50 fits already and is returned unchanged.
    ''' </summary>
    Private Function CalculateSize(ByVal ViewerSize As Size, ByVal ImageSize As Size, ByVal Padding As Integer) As Size
        ' this method takes the size of a viewer, the size of an image, and padding, and returns a new
        ' size find the viewer... calc the ratio's...

        ' adjust viewer size for padding
        Dim ViewerSizeM As New Size(ViewerSize.Width - (Padding + 2), ViewerSize.Height - (Padding + 2))

        With ViewerSizeM
            ' get ratios
            Dim ViewerRatio As Double = .Width / .Height
            Dim ImageRatio As Double = ImageSize.Width / ImageSize.Height

            ' determine a scaling factor
            Dim ScaleFactor As Double
            If ViewerRatio > ImageRatio Then
                ' When the viewer is relatively wider than the image, height is the limiting side.
                ScaleFactor = .Height / ImageSize.Height
            ElseIf ViewerRatio <= ImageRatio Then
                ScaleFactor = .Width / ImageSize.Width
            End If

            ' only scale image to viewer if image is larger than viewable area
            Return IIf(ScaleFactor < 1, New Size(CInt(ImageSize.Width * ScaleFactor), CInt(ImageSize.Height * ScaleFactor)), ImageSize)
        End With
    End Function

    Private Sub PositionImage()
        With picMain
            If Not .Image Is Nothing Then
                ' picMain uses StretchImage, so setting its size scales the drawn picture.
                .Size = CalculateSize(Me.lblNoImage.Size, .Image.Size, _ImagePadding)
                ' Integer division centres the image in the label. Any odd leftover pixel ends up
                ' on the right or bottom side.
                .Location = New Point((Me.lblNoImage.Width - .Width) \ 2 + Me.lblNoImage.Left, (Me.lblNoImage.Height - .Height) \ 2 + Me.lblNoImage.Top)
            End If
        End With
    End Sub

    Private Sub UpdateDisplay()
        ' changes the action button based on whether or not a picture exists in the picturebox
        If Me.HasPicture Then
            ' show the image picture box
            Me.ActionButton.Text = _ActionButtonRemoveText
            ' The label and picture box overlap, so exactly one is shown at a time.
            Me.lblNoImage.Visible = False
            Me.picMain.Visible = True
            PositionImage()
        Else
            ' show the default "no image" label
            Me.ActionButton.Text = _ActionButtonSelectText
            Me.lblNoImage.Visible = True
            Me.picMain.Visible = False
        End If
    End Sub

    Private Sub SelectNewFile()
        ' creates an open file dialog, resizes the image if possible, then 
        ' stores it in memory
        ' if user doesn't cancel the operation
        Dim ofd As New OpenFileDialog
        With ofd
            .AddExtension = True
            .CheckPathExists = True
            .CheckFileExists = True
            .DefaultExt = c_SourceDefaultExtension
            .Filter = c_SourceDialogFilter
            .FilterIndex = 0
            .Title = c_DialogSelectTitle
            .ValidateNames = True
        End With
        ' A cancelled dialog leaves the selector unchanged.
        If ofd.ShowDialog(Me) = DialogResult.OK Then ' then show the image
            Me.picMain.Image = LoadImageResized(ofd.FileName, _MaximumImageWidth, _MaximumImageHeight)
        End If
    End Sub

    Private Sub DumpInMemoryImage()
        ' dumps the contents of the image file storage, and relases the
        ' memory used
        If Not Me.picMain.Image Is Nothing Then
            ' Dispose runs before the reference is cleared, because once it is set to Nothing the
            ' image can no longer be reached here.
            Me.picMain.Image.Dispose()
            Me.picMain.Image = Nothing
        End If
    End Sub

    ' Public Methods
#Region " Public Methods "
    Public Sub LoadImage(ByVal ImagePath As String)
        ' load from disk by determining if the file exists
        ' is if the image is not null
        ' before trying to load it
        Dim objFileInfo As New FileInfo(ImagePath)

        ' A path that does not exist clears the current image instead of raising an error.
        If objFileInfo.Exists Then
            Me.picMain.Image = CacheLoadImageFile(objFileInfo.FullName)
        Else
            ' otherwise dump the in memory image file
            Me.DumpInMemoryImage()
        End If

        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' The existing file is deleted even when there is no image, so saving an empty selector
    ''' removes the file. The output is always JPEG, whatever the extension.
    ''' </summary>
    Public Sub SaveImage(ByVal ImagePath As String)
        ' save image by first getting rid of the previously
        ' saved image file, then serializing the in memory image
        ' to disk
        Dim objFileInfo As New FileInfo(ImagePath)

        ' saving always overwrites, so regardless if we have a control 
        ' with an image or not, we want to always delete any existing file
        objFileInfo.Delete()

        ' make sure the control actually has an image to save
        If Not Me.picMain.Image Is Nothing Then
            'save the JPEG file
            Me.picMain.Image.Save(objFileInfo.FullName, Imaging.ImageFormat.Jpeg)
        End If
    End Sub
#End Region

End Class
