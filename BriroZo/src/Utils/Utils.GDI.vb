Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Imports BriroZo.Enums

Namespace Utils
Public NotInheritable Class GDI

    ''' <summary>
    ''' Path is checked first, so a missing file raises the library exception rather than one from
    ''' Image.FromFile. The caller owns the returned bitmap.
    ''' </summary>
    Public Shared Function CacheLoadImageFile(ByVal Path As String) As Bitmap

        'the Image.FromFile(filename) function will keep the file open for the lifetime of
        'the object. most times, this is a really BAD thing (this keeps the file in use for
        'the lifetime of the application; this isn't acceptable if the image is being used
        'as the backdrop for a canvas)
        If File.Exists(Path) Then
            Dim B As Bitmap
            Dim Source As Image = Image.FromFile(Path)

            B = New Bitmap(Source)
            Source.Dispose()
            Return B

        Else
            Throw New Exceptions.FileNotFoundException(Path)

        End If

    End Function

    ' The old top-level GDI's names (that class is out of the build), kept for its callers in DorraNex.Commercial.Controls,
    ' DorraNex.Commercial and DorraNex.Commercial.Printing.
    Public Shared Function CacheImageFileInMemory(ByVal Path As String) As Bitmap
        Return CacheLoadImageFile(Path)
    End Function

    Public Shared Function ResizeImage(ByVal Path As String, ByVal TargWidth As Integer, ByVal TargHeight As Integer) As Image
        Return LoadImageResized(Path, TargWidth, TargHeight)
    End Function

    Public Shared Function LoadImageResized(ByVal ImagePath As String, _
                                            ByVal TargWidth As Integer, ByVal TargHeight As Integer, _
                                            Optional ByVal ResizeMode As ResizeModeEnum = ResizeModeEnum.MaintainProportions, _
                                            Optional ByVal ImageQuality As ImageResizeQuality = ImageResizeQuality.HighQuality) As Image
        Return LoadImageResized(ImagePath, New Size(TargWidth, TargHeight), ResizeMode, ImageQuality)
    End Function


    Public Shared Function LoadImageResized(ByVal ImagePath As String, _
                                            ByVal TargSize As Size, _
                                            Optional ByVal ResizeMode As ResizeModeEnum = ResizeModeEnum.MaintainProportions, _
                                            Optional ByVal ImageQuality As ImageResizeQuality = ImageResizeQuality.HighQuality) As Image
        Dim Source As Bitmap = CacheLoadImageFile(ImagePath)
        Dim Result As Image = ResizeImage(Source, _
                           TargSize, _
                           ResizeMode, _
                           ImageQuality)
        If Result IsNot Source Then Source.Dispose()
        Return Result
    End Function

    Public Shared Function ResizeImage(ByVal SourceImage As Image, _
                                      ByVal TargWidth As Integer, ByVal TargHeight As Integer, _
                                      Optional ByVal ResizeMode As ResizeModeEnum = ResizeModeEnum.MaintainProportions, _
                                      Optional ByVal ImageQuality As ImageResizeQuality = ImageResizeQuality.HighQuality) As Image

        Return ResizeImage(SourceImage, New Size(TargWidth, TargHeight), ResizeMode, ImageQuality)
    End Function

    ''' <summary>
    ''' When the adjusted size equals the source size, the same instance is returned rather than a
    ''' copy. The caller must not dispose the source while still using the result.
    ''' </summary>
    Public Shared Function ResizeImage(ByVal SourceImage As Image, ByVal TargetSize As Size, Optional ByVal ResizeMode As ResizeModeEnum = ResizeModeEnum.MaintainProportions, Optional ByVal ImageQuality As ImageResizeQuality = ImageResizeQuality.HighQuality) As Image
        If (ResizeMode And ResizeModeEnum.CropToFill) <> 0 Then
            Dim Factor As Double = System.Math.Max(TargetSize.Width / SourceImage.Width, TargetSize.Height / SourceImage.Height)
            Dim Scaled As New Size(CInt(SourceImage.Width * Factor), CInt(SourceImage.Height * Factor))
            Dim Cropped As New Bitmap(TargetSize.Width, TargetSize.Height)
            Using g As Graphics = Graphics.FromImage(Cropped)
                If ImageQuality <> ImageResizeQuality.Fast Then g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.DrawImage(SourceImage, (TargetSize.Width - Scaled.Width) \ 2, (TargetSize.Height - Scaled.Height) \ 2, Scaled.Width, Scaled.Height)
            End Using
            Return Cropped
        End If

        Dim Size As Size = AdjustSize(SourceImage.Size, TargetSize, ResizeMode)

        'The adjusted size matches the original resolution, return the SourceImage that was passed in
        If (Size.Equals(SourceImage.Size)) Then Return SourceImage

        ' Fast uses the Bitmap resize constructor. Every other quality value is drawn with
        ' high quality bicubic interpolation.
        If (ImageQuality = ImageResizeQuality.Fast) Then Return New Bitmap(SourceImage, Size)

        'return a high quality resized image
        Dim Result As New Bitmap(Size.Width, Size.Height)
        Using G As Graphics = Graphics.FromImage(Result)
            G.InterpolationMode = InterpolationMode.HighQualityBicubic
            G.DrawImage(SourceImage, 0, 0, Size.Width, Size.Height)
        End Using
        Return Result
    End Function


    ''' <summary>
    ''' Example with proportions kept: original 400x200 (ratio 2) and target 300x300 (ratio 1). The
    ''' target is not wider, so the width is fitted: factor 300/400 = 0.75, giving 300x150.
    ''' </summary>
    Public Shared Function AdjustSize(ByVal OriginalSize As Size, ByVal TargetSize As Size, Optional ByVal ResizeMode As ResizeModeEnum = ResizeModeEnum.MaintainProportions) As Size
        'if the user wants the proportions of the image to be maintained, then default the ResizeMode
        'Parameter to allow zooming and shrinking
        If (ResizeMode = ResizeModeEnum.MaintainProportions) Then ResizeMode = ResizeModeEnum.ZoomOnly Or ResizeModeEnum.ShrinkOnly Or ResizeModeEnum.MaintainProportions

        ' Flag tests compare the masked value with Nothing, which for an enum is zero.
        If (Not (ResizeMode And ResizeModeEnum.MaintainProportions) = Nothing) Then
            Dim targetRatio, originalRatio, resizeFactor As Double

            'Create a width to height ratio for the original and the target
            originalRatio = OriginalSize.Width / OriginalSize.Height
            targetRatio = TargetSize.Width / TargetSize.Height
            resizeFactor = 1
            'If the target is relatively wider, fit the height, else fit the width
            Select Case True
                Case targetRatio > originalRatio
                    resizeFactor = TargetSize.Height / OriginalSize.Height
                Case targetRatio <= originalRatio
                    resizeFactor = TargetSize.Width / OriginalSize.Width
            End Select
            ' A factor of exactly 1, or a direction whose flag is not set, falls through and
            ' returns the original size.
            If ((resizeFactor > 1 AndAlso (ResizeMode And ResizeModeEnum.ZoomOnly) <> Nothing) OrElse (resizeFactor < 1 AndAlso (ResizeMode And ResizeModeEnum.ShrinkOnly) <> Nothing)) Then
                Return New Size(CInt(OriginalSize.Width * resizeFactor), CInt(OriginalSize.Height * resizeFactor))
            End If
            Return OriginalSize
        Else
            ' Without proportions, each dimension is clamped on its own. ZoomOnly raises it to at
            ' least the target, ShrinkOnly caps it at the target. Example: 400x200 to 300x300
            ' gives 400x300 with ZoomOnly, 300x200 with ShrinkOnly and 300x300 with both.
            Dim d As Size = OriginalSize

            If (Not (ResizeMode And ResizeModeEnum.ZoomOnly) = Nothing) Then d = New Size((System.Math.Max(d.Width, TargetSize.Width)), (System.Math.Max(d.Height, TargetSize.Height)))
            If (Not (ResizeMode And ResizeModeEnum.ShrinkOnly) = Nothing) Then d = New Size((System.Math.Min(d.Width, TargetSize.Width)), (System.Math.Min(d.Height, TargetSize.Height)))
            Return d
        End If
    End Function


    ''' <summary>
    ''' Returns Nothing when no resource has that name. The bitmap is copied so the stream can be
    ''' closed while the image stays usable. (From the old top-level GDI, out of the build.)
    ''' </summary>
    Public Shared Function GetAssemblyImageResource(ByVal ResourceAssembly As System.Reflection.Assembly, ByVal ImageResourcePath As String) As Image
        Dim tmpImage As Image = Nothing
        Dim tmpStream As Stream = ResourceAssembly.GetManifestResourceStream(ImageResourcePath)
        If tmpStream IsNot Nothing Then
            Dim tmpBMP As New Bitmap(tmpStream)
            tmpImage = New Bitmap(tmpBMP)
            tmpBMP.Dispose()
            tmpStream.Close()
        End If
        Return tmpImage
    End Function

    ''' <summary>
    ''' Callers must check for Nothing, because any conversion failure is swallowed.
    ''' </summary>
    Public Shared Function CreateImageFromByteArray(ByVal Source() As Byte) As Image
        Try
            Dim C As ImageConverter = New ImageConverter
            Return CType(C.ConvertFrom(Source), Image)

        Catch
            'An error should not be thrown if the conversion fails
            Return Nothing

        End Try
    End Function

    Public Shared Function CreateByteArrayFromImage(ByVal Source As Image) As Byte()
        Dim C As ImageConverter = New ImageConverter

        Return CType(C.ConvertTo(Source, GetType(Byte())), Byte())
    End Function

    ''' <summary>
    ''' ToArray is taken before the Finally block runs, so the stream is closed whether Save
    ''' succeeds or throws.
    ''' </summary>
    Public Shared Function CreateByteArrayFromImage(ByVal Source As Image, ByVal ImageFormat As ImageFormat) As Byte()
        Dim MS As MemoryStream = New MemoryStream

        With MS
            Try
                Source.Save(MS, ImageFormat)

                Return .ToArray

            Finally
                .Close()
                .Dispose()

            End Try

        End With
    End Function

    ''' <summary>
    ''' Point is a structure, but Offset on an array element changes it in place. The caller's array
    ''' is modified and also returned.
    ''' </summary>
    Public Shared Function OffsetPoints(ByVal Points() As Point, ByVal X As Integer, ByVal Y As Integer) As Point()
        For Ctr As Integer = 0 To Points.Length - 1
            Points(Ctr).Offset(X, Y)
        Next

        Return Points
    End Function

    Public Shared Sub OffsetPoints(ByVal Points() As PointF, ByVal X As Single, ByVal Y As Single)
        For Ctr As Integer = 0 To Points.Length - 1
            Points(Ctr).X += X
            Points(Ctr).Y += Y
        Next

    End Sub

    ''' <summary>
    ''' Six digits are read as RRGGBB with an opaque FF alpha added in front, and eight as AARRGGBB.
    ''' Any other length, including empty, throws.
    ''' </summary>
    Public Shared Function StringToColor(ByVal ColorString As String) As Color
        Select Case ColorString.Length
            Case 6
                Return Color.FromArgb(CInt(Val("&HFF" & ColorString)))

            Case 8
                Return Color.FromArgb(CInt(Val("&H" & ColorString)))

            Case Else
                Throw New InvalidCastException("The value of ColorString is unrecognized as a color")

        End Select
    End Function

    Public Shared Function ColorToString(ByVal Color As Color) As String
        ' Hex drops leading zeros, so the result is padded to eight digits to keep the alpha.
        Return Hex(Color.ToArgb).PadLeft(8, "0"c)

    End Function

    Public Class Paths
        Private Sub New()
        End Sub

        ''' <summary>
        ''' A Nothing path gives None. The filled area is tested before the outline, and a Nothing
        ''' pen skips the outline test.
        ''' </summary>
        Public Shared Function HitTest(ByVal Path As GraphicsPath, ByVal TestPoint As PointF, ByVal OutlinePen As Pen) As PathHitTestEnum
            If (Path Is Nothing) Then Return PathHitTestEnum.None

            'Check to see if the point is within the filled area
            If (Path.IsVisible(TestPoint)) Then Return PathHitTestEnum.Inside

            'In some cases, the point is not deep inside the figure and not a member of the
            'filled area, so we must check the outline of the figure
            If Not OutlinePen Is Nothing AndAlso Path.IsOutlineVisible(TestPoint, OutlinePen) Then Return PathHitTestEnum.Outline

            'If we get here, there was no hit, return this to the caller
            Return PathHitTestEnum.None
        End Function

        Public Shared Function HitTest(ByVal Path As GraphicsPath, ByVal TestPoint As PointF, ByVal PenWidth As Integer, Optional ByVal PenAlignment As PenAlignment = PenAlignment.Center) As PathHitTestEnum
            ' Comparing with Nothing means PenWidth >= 0. A negative width is retried as width 0
            ' with center alignment.
            If (PenWidth >= Nothing) Then
                Using OutLinePen As Pen = New Pen(Color.Black, PenWidth)
                    OutLinePen.Alignment = PenAlignment

                    Return HitTest(Path, TestPoint, OutLinePen)
                End Using
            Else
                Return HitTest(Path, TestPoint, 0, PenAlignment.Center)
            End If
        End Function

        Public Shared Function HitTest(ByVal Path As GraphicsPath, ByVal TestPoint As PointF) As PathHitTestEnum
            Return CType(CInt(Path.IsVisible(TestPoint)), PathHitTestEnum)
        End Function

    End Class

    Public Class Renderers
        Private Sub New()
        End Sub

        Private Shared ReadOnly SwatchStringFormat As StringFormat
        Private Shared ReadOnly DefEmptySwatchString As String
        Private Shared ReadOnly DefBorderColor As Color

        ''' <summary>
        ''' One shared format centres the placeholder text both ways for every swatch.
        ''' </summary>
        Shared Sub New()
            'Shared member initialization
            SwatchStringFormat = New StringFormat
            DefEmptySwatchString = "?"
            DefBorderColor = SystemColors.ControlDark

            With SwatchStringFormat
                .Alignment = StringAlignment.Center
                .LineAlignment = StringAlignment.Center
                .Trimming = StringTrimming.None
            End With

        End Sub


        Public Shared Sub RenderColorSwatch(ByVal g As Graphics, ByVal SwatchRectangle As RectangleF, ByVal SwatchColor As Color)
            RenderColorSwatch(g, SwatchRectangle, SwatchColor, DefBorderColor, DefEmptySwatchString)

        End Sub

        Public Shared Sub RenderColorSwatch(ByVal g As Graphics, ByVal SwatchRectangle As RectangleF, ByVal SwatchColor As Color, ByVal BorderColor As Color)
            RenderColorSwatch(g, SwatchRectangle, SwatchColor, BorderColor, DefEmptySwatchString)

        End Sub

        Public Shared Sub RenderColorSwatch(ByVal g As Graphics, ByVal SwatchRectangle As RectangleF, ByVal SwatchColor As Color, ByVal EmptySwatchString As String)
            RenderColorSwatch(g, SwatchRectangle, SwatchColor, DefBorderColor, EmptySwatchString)

        End Sub

        Public Shared Sub RenderColorSwatch(ByVal g As Graphics, ByVal SwatchRect As RectangleF, ByVal SwatchColor As Color, ByVal BorderColor As Color, ByVal EmptySwatchString As String)
            ' The test compares ARGB values, so any color whose ARGB is 0 is drawn as the
            ' placeholder, not only Color.Empty.
            If SwatchColor.ToArgb = Color.Empty.ToArgb Then
                Using B As New SolidBrush(BorderColor)

                    g.FillRectangle(SystemBrushes.Window, SwatchRect)
                    ' The placeholder text is drawn in the border color.
                    g.DrawString(EmptySwatchString, SystemFonts.DefaultFont, B, SwatchRect, SwatchStringFormat)
                End Using

            Else
                Using CB As New SolidBrush(SwatchColor)
                    ' The window background is painted first so a translucent swatch blends over
                    ' the window color instead of whatever was drawn there before.
                    g.FillRectangle(SystemBrushes.Window, SwatchRect)
                    g.FillRectangle(CB, SwatchRect)

                End Using

            End If

            ' The border is skipped when BorderColor is fully transparent. A pen width of Nothing
            ' is 0, which GDI+ draws as the thinnest line.
            If BorderColor.A <> Nothing Then
                Using P As New Pen(BorderColor, Nothing)
                    ' Width and height are reduced by 1 so the right and bottom edges fall inside
                    ' SwatchRect.
                    g.DrawRectangle(P, SwatchRect.X, SwatchRect.Y, SwatchRect.Width - 1, SwatchRect.Height - 1)

                End Using

            End If
        End Sub

    End Class

End Class
End Namespace
