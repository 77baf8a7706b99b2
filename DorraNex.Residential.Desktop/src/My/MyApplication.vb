' Hooks application startup to initialize the residential layer and then printing, and records in
' MustExit whether residential initialization failed; shutdown does nothing.
Namespace My

    Partial Friend Class MyApplication

        Public MustExit As Boolean = False

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Printing below still initializes even when this sets MustExit.
            MustExit = Not Global.DorraNex.Residential.Globals.InitializeResidential()
            Global.DorraNex.Residential.Printing.Globals.InitializePrinting()
        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
        End Sub

    End Class
End Namespace
