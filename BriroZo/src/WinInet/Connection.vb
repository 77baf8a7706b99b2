Namespace WinInet
    Public NotInheritable Class Connection
        Private Sub New()
        End Sub

        ''' <summary>True when a network interface other than loopback is up.</summary>
        Public Shared ReadOnly Property IsConnectedToInternet() As Boolean
            Get
                Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
            End Get
        End Property
    End Class
End Namespace
