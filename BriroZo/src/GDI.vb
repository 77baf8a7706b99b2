' Loads, scales and measures images and text. Image files are copied into memory before they are
' resized by a factor fitted to the target's aspect ratio. AdjustSize computes sizes under zoom,
' shrink and proportion flags, and text measurement reuses one shared Graphics.
Option Strict On
Option Explicit On

Public NotInheritable Class GDI

	Public Const DEFAULT_WIDTH As Integer = 640
	Public Const DEFAULT_HEIGHT As Integer = 480

	Public Shared Function CacheImageFileInMemory(ByVal Path As String) As Bitmap

		If Not System.IO.File.Exists(Path) Then
			Throw New System.IO.FileNotFoundException
		End If

		' Copying into a new Bitmap and disposing the loaded image releases the lock that
		' Image.FromFile holds on the file, so the returned bitmap is independent of the file.
		Dim tmpImage As Image = Image.FromFile(Path)
		CacheImageFileInMemory = New Bitmap(tmpImage)
		tmpImage.Dispose()

	End Function

	Public Shared Function ResizeImage(ByVal [Path] As String, _
	ByVal TargWidth As Integer, ByVal TargHeight As Integer) As Object

		' Disposing the cached copy at End Using is fine, because the Bitmap built in the Size
		' overload holds its own pixels.
		Using tmpImage As Bitmap = CacheImageFileInMemory([Path])
			Dim tmpSize As New Size(TargWidth, TargHeight)

			Return ResizeImage(tmpImage, tmpSize)
		End Using

	End Function

	Public Shared Function ResizeImage(ByVal [Path] As String, ByVal TargSize As Size) As Object

		Using tmpImage As Bitmap = CacheImageFileInMemory([Path])
			Return ResizeImage(tmpImage, TargSize)
		End Using

	End Function

	Public Shared Function ResizeImage(ByVal Source As Image, ByVal TargWidth As Integer, ByVal TargHeight As Integer) As Object

		Dim tmpImage As Image = Source
		Dim tmpSize As New Size(TargWidth, TargHeight)

		Return ResizeImage(tmpImage, tmpSize)

	End Function

	Public Shared Function ResizeImage(ByVal Source As Image, ByVal TargSize As Size) As Object

		Dim iSrcRatio As Double = CType(Source.Width, Double) / CType(Source.Height, Double)
		Dim iTargetRatio As Double = CType(TargSize.Width, Double) / CType(TargSize.Height, Double)
		Dim iMultiplier As Double

		' The side that fits first sets the scale, and the image is scaled up or down alike. For
		' 400x200 into 100x100 the ratios are 2 and 1, so the multiplier is 100/400 = 0.25, giving
		' 100x50.
		If iTargetRatio > iSrcRatio Then
			iMultiplier = CDbl(TargSize.Height) / CDbl(Source.Height)
		ElseIf iTargetRatio <= iSrcRatio Then
			iMultiplier = CDbl(TargSize.Width) / CDbl(Source.Width)
		End If

		Dim tmpSize As New Size(CType(Source.Width * iMultiplier, Integer), _
		 CType(Source.Height * iMultiplier, Integer))

		Return New Bitmap(Source, tmpSize)

	End Function

	Public Shared Function AdjustSize(ByVal OriginalSize As Size, ByVal TargetSize As Size, _
Optional ByVal ResizeMode As ResizeModeEnum = ResizeModeEnum.MaintainProportions) As Size

		' The plain default is widened to allow both zoom and shrink. A combined value such as
		' ProportionateShrinkOnly is kept as passed, so only shrinking happens.
		If ResizeMode = ResizeModeEnum.MaintainProportions Then _
		 ResizeMode = ResizeModeEnum.ZoomOnly Or _
		 ResizeModeEnum.ShrinkOnly Or _
		 ResizeModeEnum.MaintainProportions

		Dim tmpRatio As Double

		If (ResizeMode And ResizeModeEnum.MaintainProportions) <> 0 Then

			Dim iOriginalRatio As Double = CDbl(OriginalSize.Width) / CDbl(OriginalSize.Height)
			Dim iTargetRatio As Double = CDbl(TargetSize.Width) / CDbl(TargetSize.Height)
			tmpRatio = 1

			Select Case iTargetRatio

				Case Is > iOriginalRatio
					tmpRatio = CDbl(TargetSize.Height) / CDbl(OriginalSize.Height)

				Case Is <= iOriginalRatio
					tmpRatio = CDbl(TargetSize.Width) / CDbl(OriginalSize.Width)

			End Select

			If tmpRatio > 1 AndAlso (ResizeMode And ResizeModeEnum.ZoomOnly) <> 0 _
			 OrElse _
			 tmpRatio < 1 AndAlso (ResizeMode And ResizeModeEnum.ShrinkOnly) <> 0 Then

				Return New Size(CInt(OriginalSize.Width * tmpRatio), CInt(OriginalSize.Height * tmpRatio))

			End If

			' No resize is needed
			Return OriginalSize

		Else

			Dim tmpSize As Size = OriginalSize

			' Without MaintainProportions each axis is clamped on its own: ZoomOnly takes the
			' larger value and ShrinkOnly the smaller. So 300x100 towards 200x200 gives 300x200
			' with ZoomOnly and exactly 200x200 with ZoomOrShrink.
			If (ResizeMode And ResizeModeEnum.ZoomOnly) <> 0 Then _
			 tmpSize = New Size(System.Math.Max(tmpSize.Width, TargetSize.Width), _
			System.Math.Max(tmpSize.Height, TargetSize.Height))

			If (ResizeMode And ResizeModeEnum.ShrinkOnly) <> 0 Then _
			 tmpSize = New Size(System.Math.Min(tmpSize.Width, TargetSize.Width), _
			System.Math.Min(tmpSize.Height, TargetSize.Height))

			Return tmpSize

		End If

	End Function

	Public Shared Function GetAssemblyImageResource(ByVal ResourceAssembly As Reflection.Assembly, _
	 ByVal ImageResourcePath As String) As Image

		Dim tmpImage As Image = Nothing
		Dim tmpStream As System.IO.Stream
		tmpStream = ResourceAssembly.GetManifestResourceStream(ImageResourcePath)
		' GetManifestResourceStream returns Nothing for an unknown resource name, and the function
		' then returns Nothing too.
		If tmpStream IsNot Nothing Then
			Dim tmpBMP As New Bitmap(tmpStream)
			' The copy lets the stream be closed, since a Bitmap read from a stream needs that
			' stream open for its lifetime.
			tmpImage = New Bitmap(tmpBMP)
			tmpBMP.Dispose()
			tmpStream.Close()
		End If
		Return tmpImage

	End Function

	Private Shared m_Graphics As Graphics

	Public Shared Function CalcReqTextSize(ByVal Text As String, ByVal Font As Font, ByVal Width As Double, _
		Optional ByVal Units As GraphicsUnit = GraphicsUnit.Pixel) As SizeF

		' One Graphics over a 1x1 bitmap serves every call, and PageUnit is set each time because
		' callers may pass different units.
		If m_Graphics Is Nothing Then m_Graphics = Graphics.FromImage(New Bitmap(1, 1))
		m_Graphics.PageUnit = Units
		Return m_Graphics.MeasureString(Text, Font, CInt(Width))

	End Function


#Region "ENUMS"

	<Flags()> _
	Public Enum ResizeModeEnum
		ZoomOnly = 1
		ShrinkOnly = 2
		ZoomOrShrink = 3
		MaintainProportions = 4
		ProportionateZoomOnly = ZoomOnly Or MaintainProportions
		ProportionateShrinkOnly = ShrinkOnly Or MaintainProportions
	End Enum

#End Region

End Class
