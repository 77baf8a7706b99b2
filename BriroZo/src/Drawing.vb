''' <summary>
''' Scales a size to fit a target while keeping its aspect ratio: height sets the scale when the
''' target is relatively wider, width otherwise. The scaled size is returned only if it grows with
''' ZoomOnly set or shrinks with ShrinkOnly set, else the original comes back; 200x100 into 100x100
''' gives ratio 0.5, so 100x50 under Both.
''' </summary>
Public Class Drawing

	Private Sub New()
	End Sub

#Region "Methods"

	Private Function AdjustSize(ByVal OriginalSize As Size, ByVal TargetSize As Size, _
	 Optional ByVal AdjustSizeMode As AdjustSizeModeEnum = AdjustSizeModeEnum.Both) As Size

		Dim iOriginalRatio As Double = CDbl(OriginalSize.Width) / CDbl(OriginalSize.Height)
		Dim iTargetRatio As Double = CDbl(TargetSize.Width) / CDbl(TargetSize.Height)
		Dim tmpRatio As Double = 1

		Select Case iTargetRatio

			Case Is > iOriginalRatio
				tmpRatio = CDbl(TargetSize.Height) / CDbl(OriginalSize.Height)

			Case Is <= iOriginalRatio
				tmpRatio = CDbl(TargetSize.Width) / CDbl(OriginalSize.Width)

		End Select

		If tmpRatio > 1 AndAlso (AdjustSizeMode And AdjustSizeModeEnum.ZoomOnly) <> 0 _
		 OrElse _
		 tmpRatio < 1 AndAlso (AdjustSizeMode And AdjustSizeModeEnum.ShrinkOnly) <> 0 Then

			Return New Size(CInt(OriginalSize.Width * tmpRatio), CInt(OriginalSize.Height * tmpRatio))

		End If

		' No resize is needed
		Return OriginalSize

	End Function

#End Region

#Region "ENUMS"

	<Flags()> _
	Public Enum AdjustSizeModeEnum
		ZoomOnly = 1
		ShrinkOnly = 2
		Both = 3
	End Enum

#End Region

End Class
