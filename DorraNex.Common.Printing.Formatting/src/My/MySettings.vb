' When settings finish loading, passes this settings object to a shared utility that assigns its
' connection string.
Option Strict On
Option Explicit On

Namespace My
Partial Friend NotInheritable Class MySettings

    Private Sub MySettings_SettingsLoaded(ByVal sender As Object, ByVal e As System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
        Call BriroZo.Utils.MySettings.AssignConnectionString(Me)
    End Sub

End Class
End Namespace
