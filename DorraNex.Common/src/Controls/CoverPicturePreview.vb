Namespace Controls
''' <summary>
''' Is designed to display a preview of an inspection's cover picture. If one is
''' not set, the user can be prompted to pick one.
''' </summary>
''' <remarks></remarks>
<System.ComponentModel.DefaultEvent("RequestSelectPicture")> _
Public Class CoverPicturePreview

    ''' <summary>
    ''' Produces a new <see cref="CoverPicturePreview"/> for display.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Cleanup message to new style with newline delimiter
        Me.lblNoCoverPictureMessage.Text = Me.lblNoCoverPictureMessage.Text.Replace("|", vbNewLine)

        ' Set transparency feature
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' SupportsTransparentBackColor must be set first. Without it, assigning Color.Transparent
        ' throws ArgumentException.
        Me.BackColor = Color.Transparent

        ' Get empty to start
        Reset()

    End Sub

    ''' <summary>
    ''' Lets the user of this control know that a new picture was requested. Handle this
    ''' event to show a picture selection UI.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event RequestSelectPicture(ByVal sender As Object, ByVal e As EventArgs)

    Protected Sub OnRequestSelectPicture(ByVal e As EventArgs)
        RaiseEvent RequestSelectPicture(Me, e)
    End Sub

    Public Event RequestReplacePicture(ByVal sender As Object, ByVal e As EventArgs)
    Protected Sub OnRequestReplacePicture(ByVal e As EventArgs)
        RaiseEvent RequestReplacePicture(Me, e)
    End Sub

    Public Event RequestRemovePicture(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Confirmation happens here, before raising, so every removal request passes through it. With
    ''' ConfirmRemove off, the event is raised with no dialog.
    ''' </summary>
    Protected Sub OnRequestRemovePicture(ByVal e As EventArgs)


        ' Maybe we'll want to confirm the destructive nature of this menu item with the user
        If ConfirmRemove Then
            ' The second button (No) is the default, so pressing Enter keeps the picture. Only an
            ' explicit No cancels; any other result raises the event.
            Select Case MsgBox("Are you sure you want to remove the cover picture?", vbYesNo + vbQuestion + vbDefaultButton2, "Remove Cover Picture")
                Case MsgBoxResult.No    ' No, don't 
                    Return
            End Select
        End If

        RaiseEvent RequestRemovePicture(Me, e)
    End Sub

    Private Sub ContextMenuInstantiator(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCoverPicture.MouseUp, PictureShadowPanel.MouseUp, lblNoCoverPictureMessage.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' e.Location is relative to the control that was clicked, so the menu is shown against
            ' that sender rather than this control.
            Me.MainContextMenu.Show(CType(sender, Control), e.Location)
        End If
    End Sub

    Private Sub ContextMenuHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolSelect.Click, toolReplace.Click, toolRemove.Click
        ' Select Case True runs the first case whose comparison holds, matching the clicked item
        ' by identity.
        Select Case True
            Case sender Is Me.toolSelect
                Me.OnRequestSelectPicture(EventArgs.Empty)
            Case sender Is Me.toolReplace
                Me.OnRequestReplacePicture(EventArgs.Empty)
            Case sender Is Me.toolRemove
                Me.OnRequestRemovePicture(EventArgs.Empty)
        End Select
    End Sub

    ''' <summary>
    ''' Double-click always asks to select, even when a picture is already set.
    ''' </summary>
    Private Sub picCoverPicture_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCoverPicture.DoubleClick, PictureShadowPanel.DoubleClick, lblNoCoverPictureMessage.DoubleClick
        Me.OnRequestSelectPicture(EventArgs.Empty)
    End Sub

    Private Sub btnSelectPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPicture.Click
        Me.OnRequestSelectPicture(EventArgs.Empty)
    End Sub


    ''' <summary>
    ''' Keep this initial value in step with the DefaultValue attribute below.
    ''' </summary>
    Private _ConfirmRemove As Boolean = True

    <ComponentModel.DefaultValue(True)> _
    Public Property ConfirmRemove() As Boolean
        Get
            Return _ConfirmRemove
        End Get
        Set(ByVal value As Boolean)
            _ConfirmRemove = value
        End Set
    End Property

    ''' <summary>
    ''' If this is set, no preview data will be visible.
    ''' </summary>
    ''' <value>Whether or not no inspection is currently selected.</value>
    ''' <remarks></remarks>
    Public Property NothingSelected() As Boolean
        Get
            ' The setter keeps this label and the layout panel in opposite visibility.
            Return lblNoInspection.Visible
        End Get
        Set(ByVal value As Boolean)
            lblNoInspection.Visible = value
            MainLayoutPanel.Visible = Not value
        End Set
    End Property

    <ComponentModel.DefaultValue("No Cover Picture Set")> _
    Public Property NoCoverPictureMessage() As String
        Get
            Return lblNoCoverPictureMessage.Text
        End Get
        Set(ByVal Value As String)
            ' Trim on Nothing throws, so a Nothing value ends up as an empty string.
            Try
                lblNoCoverPictureMessage.Text = Value.Trim
            Catch
                lblNoCoverPictureMessage.Text = String.Empty
            End Try

        End Set
    End Property

    <ComponentModel.DefaultValue("")> _
    Public Property InspectionName() As String
        Get
            Return lblInspectionName.Text
        End Get
        Set(ByVal Value As String)
            Try
                lblInspectionName.Text = Value.Trim
            Catch ex As Exception
                lblInspectionName.Text = String.Empty
            End Try

        End Set
    End Property

    <ComponentModel.DefaultValue("")> _
    Public Property InspectionAddress() As String
        Get
            Return lblInspectionAddress.Text
        End Get
        Set(ByVal Value As String)
            Try
                lblInspectionAddress.Text = Value.Trim
            Catch ex As Exception
                lblInspectionAddress.Text = String.Empty
            End Try

        End Set
    End Property

    Public Property CoverPicture() As Image
        Get
            Return Me.picCoverPicture.Image
        End Get

        Set(ByVal value As Image)
            ' The image has to be assigned before HasImage is read, because HasImage reads
            ' picCoverPicture.Image.
            Me.picCoverPicture.Image = value

            Dim imageSet As Boolean = Me.HasImage

            Me.lblNoCoverPictureMessage.Visible = Not imageSet
            Me.btnSelectPicture.Visible = Not imageSet

            ' Only one menu path is offered at a time: Select when empty, Replace and Remove when
            ' a picture is set.
            Me.toolSelect.Visible = Not imageSet
            Me.toolReplace.Visible = imageSet
            Me.toolRemove.Visible = imageSet
        End Set
    End Property

    ''' <summary>
    ''' The designer writes CoverPicture into form code only when a picture is set.
    ''' ResetCoverPicture pairs with this for the designer's Reset command.
    ''' </summary>
    Private Function ShouldSerializeCoverPicture() As Boolean
        Return Not (Me.CoverPicture Is Nothing)
    End Function

    Public Sub ResetCoverPicture()
        Me.CoverPicture = Nothing
    End Sub

    Public ReadOnly Property HasImage() As Boolean
        Get
            Return Not (Me.picCoverPicture.Image Is Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Hides the preview's content
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Reset()
        ' NothingSelected is left as it is.
        Me.InspectionName = String.Empty
        Me.InspectionAddress = String.Empty
        Me.CoverPicture = Nothing
    End Sub

    ''' <summary>
    ''' Shows the preview's content if that content is fully provided
    ''' </summary>
    ''' <param name="InspectionName"></param>
    ''' <param name="InspectionAddress"></param>
    ''' <param name="CoverPicture"></param>
    ''' <remarks></remarks>
    Public Sub [Set](ByVal InspectionName As String, ByVal InspectionAddress As String, ByVal CoverPicture As Image)
        ' A Nothing picture shows the placeholder message and Select button, and NothingSelected
        ' is left unchanged.
        Me.InspectionName = InspectionName
        Me.InspectionAddress = InspectionAddress
        Me.CoverPicture = CoverPicture
    End Sub
End Class
End Namespace
