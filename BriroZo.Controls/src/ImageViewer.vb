' Shows one image in a child PictureBox inside a scrolling panel, sizing it to the client area
' minus a 16-pixel margin according to a scale mode. Resizing the panel, setting the image and
' changing the mode all call SetImageBounds, which reads the ViewPort recomputed in OnSizeChanged.
Imports System.ComponentModel

Public Class ImageViewer
    Inherits System.Windows.Forms.Panel

    Public Sub New()
        MyBase.New()
        MyBase.AutoScroll = True
        MyBase.AutoScrollMargin = New Size(16, 16)
        MyBase.BackColor = System.Drawing.SystemColors.AppWorkspace

        With pbMain
            .Cursor = Cursors.Hand
            .BackColor = Color.White
            .BorderStyle = BorderStyle.FixedSingle
            .Location = New Point(MyBase.AutoScrollMargin)
            .Size = New Size(400, 300)
            .SizeMode = PictureBoxSizeMode.StretchImage
            .Visible = False
        End With
        MyBase.Controls.Add(pbMain)

    End Sub

    ''' <summary>
    ''' Fill and Fit pick the base ratio, then the GrowOnly and ShrinkOnly bits (1 and 2) clamp it
    ''' at 1; Original sets no bits, so the magnification stays 1.
    ''' </summary>
    Enum ImageScaleMethodEnum As Integer
        Original = 0
        Fill = 4
        FillGrowOnly = Fill Or GrowOnly
        FillShrinkOnly = Fill Or ShrinkOnly
        Fit = 8
        FitGrowOnly = Fit Or GrowOnly
        FitShrinkOnly = Fit Or ShrinkOnly
        Stretch = 16
    End Enum
    Const GrowOnly As Integer = &H1
    Const ShrinkOnly As Integer = &H2

    Private pbMain As New System.Windows.Forms.PictureBox
    Private _ImageScaleMethod As ImageScaleMethodEnum = ImageScaleMethodEnum.Fit
    Private ViewPort As Rectangle
    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnSizeChanged(e)

        ' The margin comes off each side, e.g. a 500x400 client area gives a 468x368 rectangle at
        ' (16,16).
        ViewPort = Rectangle.Inflate(MyBase.ClientRectangle, -MyBase.AutoScrollMargin.Width, -MyBase.AutoScrollMargin.Height)

        SetImageBounds()
    End Sub

    Private Sub SetImageBounds()

        ' Without an image the PictureBox is hidden, so there is nothing to place.
        If Me.Image Is Nothing Then Return

        Dim ImageBounds As Rectangle
        If Me.ImageScaleMethod = ImageScaleMethodEnum.Stretch Then
            pbMain.Bounds = ViewPort
        Else

            Dim PrefferredMagnification As Single = 1
            ' A 468x368 viewport and an 800x600 image give XRatio about 0.58 and YRatio about
            ' 0.61, so Fit uses 0.58 and Fill 0.61.
            Dim XRatio As Single = ViewPort.Width / (Me.Image.Width + 2)
            Dim YRatio As Single = ViewPort.Height / (Me.Image.Height + 2)
            Select Case True
                Case CBool(Me.ImageScaleMethod And ImageScaleMethodEnum.Fill)
                    PrefferredMagnification = System.Math.Max(XRatio, YRatio)
                Case CBool(Me.ImageScaleMethod And ImageScaleMethodEnum.Fit)
                    PrefferredMagnification = System.Math.Min(XRatio, YRatio)
            End Select

            ' With ShrinkOnly, Fit keeps 0.58, but a small image whose ratio comes out above 1
            ' stays at its own size.
            Select Case True
                Case CBool(Me.ImageScaleMethod And GrowOnly)
                    PrefferredMagnification = System.Math.Max(1, PrefferredMagnification)
                Case CBool(Me.ImageScaleMethod And ShrinkOnly)
                    PrefferredMagnification = System.Math.Min(1, PrefferredMagnification)
            End Select

            ' The Single products are rounded into the Integer fields, e.g. 800 x 0.5835 gives 467
            ' and 600 x 0.5835 gives 350.
            ImageBounds.Width = Me.Image.Width * PrefferredMagnification
            ImageBounds.Height = Me.Image.Height * PrefferredMagnification
            ' The image is centered in the client area but never placed closer than the margin to
            ' the top-left, so a larger image starts at the margin and the panel scrolls to show
            ' the rest.
            ImageBounds.X = System.Math.Max((Me.ClientRectangle.Width - ImageBounds.Width) / 2, Me.AutoScrollMargin.Width)
            ImageBounds.Y = System.Math.Max((Me.ClientRectangle.Height - ImageBounds.Height) / 2, Me.AutoScrollMargin.Height)
            pbMain.Bounds = ImageBounds
        End If
        ' Scrolls back to the top-left corner for the new layout.
        Me.AutoScrollPosition = New System.Drawing.Point(0, 0)

        ' Runs the panel's resize handling, and raises its Resize event, even though the panel's
        ' own size has not changed.
        MyBase.OnResize(System.EventArgs.Empty)
    End Sub

    <DefaultValue(GetType(ImageScaleMethodEnum), "Fit")> _
    Public Property ImageScaleMethod() As ImageScaleMethodEnum
        Get
            Return _ImageScaleMethod
        End Get
        Set(ByVal Value As ImageScaleMethodEnum)
            ' Only a real change of mode recomputes the layout.
            If _ImageScaleMethod <> Value Then
                _ImageScaleMethod = Value
                SetImageBounds()
            End If
        End Set
    End Property

    <DefaultValue(GetType(Object), "Nothing")> _
    Public Property Image() As System.Drawing.Image
        Get
            Return pbMain.Image
        End Get
        Set(ByVal Value As System.Drawing.Image)
            With pbMain
                .Image = Value
                ' The PictureBox is hidden while empty, so only the panel background shows.
                .Visible = Value IsNot Nothing
            End With
            SetImageBounds()
        End Set
    End Property

End Class
