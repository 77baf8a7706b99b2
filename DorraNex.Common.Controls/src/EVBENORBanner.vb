''' <summary>
''' Header banner whose colour, size and image come from the designer.
''' </summary>
Public Class EVBENORBanner

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
