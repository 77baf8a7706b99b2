' User control for picking, showing and removing one image. Three buttons all feed ButtonHandler:
' select and change open a file picker and load the chosen file through ImageFileName, while
' remove asks for confirmation and clears Image. Every change goes through the Image setter. That
' setter puts the picture in picMain, clears the stored file name, calls UpdateUI to switch
' between the empty and filled layouts, and raises ImageChanged. Option Compare Text makes the
' string comparisons in this file case-insensitive.
Option Compare Text

Imports BriroZo.Utils
Imports BriroZo.Enums

Namespace Controls
Public Class ImageSelector

#Region " Initialization "

    ''' <summary>
    ''' InitializeComponent must run before the button texts are captured, because those
    ''' designer-set captions become the defaults that the ShouldSerialize and Reset methods compare
    ''' against. UpdateUI then puts the control in its no-image layout.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        DefaultSelectText = SelectText
        DefaultChangeText = ChangeText
        DefaultRemoveText = RemoveText

        UpdateUI()
    End Sub

#End Region

#Region " Event Declarations "

    ''' <summary>
    ''' Image is the picture now shown, or Nothing when it was removed or a load failed.
    ''' </summary>
    Public Class ImageChangedEventArgs : Inherits EventArgs
        Public ReadOnly Image As Image
        Public Sub New(ByVal Image As Image)
            MyBase.new()
            Me.Image = Image
        End Sub
    End Class
    Public Event ImageChanged(ByVal source As Object, ByVal e As ImageChangedEventArgs)
    Protected Sub OnImageChanged(ByVal e As ImageChangedEventArgs)
        RaiseEvent ImageChanged(Me, e)
    End Sub

#End Region

#Region " Control defaults and set property defaults"

    Private DefaultSelectText As String
    Private DefaultChangeText As String
    Private DefaultRemoveText As String
    Private Const c_DefaultNoImageText As String = "No Image Selected"
    Private Const c_DefaultMustConfirmRemove As Boolean = True

#End Region


#Region " Message Text "

    Public Property SelectText() As String
        Get
            Return btnSelect.Text
        End Get
        Set(ByVal Value As String)
            btnSelect.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Under Option Compare Text, a caption that differs from the default only in letter case
    ''' counts as equal and is not serialized.
    ''' </summary>
    Private Function ShouldSerializeSelectText() As Boolean
        Return SelectText <> DefaultSelectText
    End Function
    Public Sub ResetSelectText()
        SelectText = DefaultSelectText
    End Sub

    Public Property ChangeText() As String
        Get
            Return btnChange.Text
        End Get
        Set(ByVal Value As String)
            btnChange.Text = Value
        End Set
    End Property
    Private Function ShouldSerializeChangeText() As Boolean
        Return ChangeText <> DefaultChangeText
    End Function
    Public Sub ResetChangeText()
        ChangeText = DefaultChangeText
    End Sub

    Public Property RemoveText() As String
        Get
            Return btnRemove.Text
        End Get
        Set(ByVal Value As String)
            btnRemove.Text = Value
        End Set
    End Property
    Private Function ShouldSerializeRemoveText() As Boolean
        Return RemoveText <> DefaultRemoveText
    End Function
    Public Sub ResetRemoveText()
        RemoveText = DefaultRemoveText
    End Sub

    Private Const c_ConfirmRemoveTitle As String = "Remove Image"
    Private Const c_ConfirmRemoveMessage As String = "Are you sure you would like to remove this image?"

    ''' <summary>
    ''' Changing this calls UpdateUI, so the frame label shows the new text at once when no image is
    ''' set.
    ''' </summary>
    Private _NoImageText As String = c_DefaultNoImageText
    <System.ComponentModel.DefaultValue(c_DefaultNoImageText)> _
    Public Property NoImageText() As String
        Get
            Return _NoImageText
        End Get
        Set(ByVal Value As String)
            _NoImageText = Value
            UpdateUI()
        End Set
    End Property

#End Region

#Region " Properties that set image data "

    Private _MustConfirmRemove As Boolean = c_DefaultMustConfirmRemove
    <System.ComponentModel.Category("Behavior")> _
    <System.ComponentModel.DefaultValue(c_DefaultMustConfirmRemove)> _
    Public Property MustConfirmRemove() As Boolean
        Get
            Return _MustConfirmRemove
        End Get
        Set(ByVal Value As Boolean)
            _MustConfirmRemove = Value
        End Set
    End Property

    ''' <summary>
    ''' This holds a value only after a successful load through this property; any direct set of
    ''' Image clears it.
    ''' </summary>
    Private _ImageFileName As String = Nothing
    Public Property ImageFileName() As String
        Get
            Return _ImageFileName
        End Get
        Set(ByVal Value As String)
            ' With both maximums at 0 the file is loaded at full size. If either is nonzero, for
            ' example width 0 and height 300, the file goes through LoadImageResized with
            ' ProportionateShrinkOnly.
            Try
                If MaximumImageWidth = 0 AndAlso MaximumImageHeight = 0 Then
                    ' A copy in memory, so the file is not held open while the image lives on. The
                    ' image is handed to the callers' rows (logo, photo, cover picture), so it is
                    ' never disposed here.
                    Image = Utils.GDI.CacheLoadImageFile(Value)
                Else
                    Image = Utils.GDI.LoadImageResized(Value, MaximumImageWidth, MaximumImageHeight, ResizeModeEnum.ProportionateShrinkOnly, ImageResizeQuality.HighQuality)
                End If
                ' Stored after the Image assignment because the Image setter resets the file name
                ' to Nothing.
                _ImageFileName = Value
            Catch
                Image = Nothing
            End Try
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.Category("Data"), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Image() As Image
        Get
            Return picMain.Image
        End Get
        Set(ByVal Value As Image)
            ' Every set raises ImageChanged, even when the new value is Nothing or is the same
            ' image.
            picMain.Image = Value
            _ImageFileName = Nothing
            UpdateUI()
            OnImageChanged(New ImageChangedEventArgs(picMain.Image))
        End Set
    End Property

    ''' <summary>
    ''' Read only when a file is loaded through ImageFileName, so changing it does not resize the
    ''' image already shown; the same holds for MaximumImageHeight.
    ''' </summary>
    Private _MaximumImageWidth As Integer = 0
    <System.ComponentModel.Category("Behavior")> _
    <System.ComponentModel.DefaultValue(0)> _
    Public Property MaximumImageWidth() As Integer
        Get
            Return _MaximumImageWidth
        End Get
        Set(ByVal Value As Integer)
            _MaximumImageWidth = Value
        End Set
    End Property

    Private _MaximumImageHeight As Integer = 0
    <System.ComponentModel.Category("Behavior")> _
    <System.ComponentModel.DefaultValue(0)> _
    Public Property MaximumImageHeight() As Integer
        Get
            Return _MaximumImageHeight
        End Get
        Set(ByVal Value As Integer)
            _MaximumImageHeight = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Select Case True runs the first Case whose test is True. The select and change buttons both
    ''' start the same picker, since UpdateUI shows only one of them at a time.
    ''' </summary>
    Private Sub ButtonHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click, btnRemove.Click, btnSelect.Click
        Select Case True
            Case sender Is btnSelect : SelectImage()
            Case sender Is btnChange : SelectImage()
            Case sender Is btnRemove : RemoveImage()
        End Select
    End Sub

    Protected Function ConfirmRemove() As Boolean
        If _MustConfirmRemove = False Then Return True
        ' DefaultButton2 makes No the default button, so pressing Enter keeps the image.
        Return MsgBox(c_ConfirmRemoveMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
            c_ConfirmRemoveTitle) = MsgBoxResult.Yes
    End Function

    ''' <summary>
    ''' There are two layouts. With no image, only select is shown, remove is disabled and the frame
    ''' label shows NoImageText. With an image, only change is shown, remove is enabled and the
    ''' label takes picMain's back color with no text.
    ''' </summary>
    Private Sub UpdateUI()
        If Image Is Nothing Then
            btnSelect.Visible = True
            btnChange.Visible = False
            btnRemove.Enabled = False
            picMain.Visible = False
            With lblFrame
                .BackColor = Color.Transparent
                .Text = NoImageText
            End With
        Else
            btnSelect.Visible = False
            btnChange.Visible = True
            btnRemove.Enabled = True
            picMain.Visible = True
            With lblFrame
                .BackColor = picMain.BackColor
                .Text = Nothing
            End With
        End If
    End Sub

    Public Sub SelectImage()
        Dim sFilePath As String = CommonDialogs.PromptForImageFile("Select Image", Nothing, ".jpg")
        ' Nothing from the picker means no file was chosen, and the current image is left as it
        ' is.
        If sFilePath Is Nothing Then Exit Sub
        Me.ImageFileName = sFilePath
    End Sub

    ''' <summary>
    ''' When MustConfirmRemove is False the image is cleared without asking, and ImageChanged is
    ''' raised with Nothing.
    ''' </summary>
    Public Sub RemoveImage()
        If ConfirmRemove() = False Then Exit Sub
        Image = Nothing
    End Sub

End Class
End Namespace
