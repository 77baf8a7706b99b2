Namespace Controls
''' <summary>
''' The panels' banner (DorraNex.Residential.Desktop InspectionList, CloseButtonBanner): BriroZo's Banner, whose image the
''' designers set as BannerImage.
''' </summary>
Public Class Banner
    Inherits BriroZo.Controls.Banner

    Public Property BannerImage() As Image
        Get
            Return BackgroundImage
        End Get
        Set(ByVal Value As Image)
            BackgroundImage = Value
        End Set
    End Property

End Class
End Namespace
