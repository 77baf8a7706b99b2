' Exposes AxHost's protected shared conversions between Image and stdole.StdPicture, which only a
' class inheriting AxHost can reach.
Imports System.Windows.Forms

Public Class AXHelper : Inherits AxHost

#Region "Constructors"

    ''' <summary>
    ''' Private, so callers use only the shared methods.
    ''' </summary>
    Private Sub New()
        MyBase.New("")
    End Sub

#End Region

#Region "Shared Methods"

    Public Shared Function ImageToStdPicture(ByVal Image As Image) As stdole.StdPicture
        Return AxHost.GetIPictureFromPicture(Image)
    End Function

    Public Shared Function StdPictureToImage(ByVal Image As stdole.StdPicture) As Image
        Return AxHost.GetPictureFromIPicture(Image)
    End Function

#End Region

End Class
