Option Compare Text

''' <summary>
''' Static helper over the appSettings section; the private constructor prevents instances.
''' </summary>
Public NotInheritable Class AppConfig
    Private Sub New()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' A shortcut to ConfigurationManager.AppSettings.Get(Key)
    ''' </summary>
    ''' <param name="Key">Specifies the name of the appSettings value.</param>
    ''' -----------------------------------------------------------------------------
    Public Shared Function GetAppSetting(ByVal Key As String) As String
        ' Returns Nothing when the key is absent, so callers must check before using the
        ' value.
        Return System.Configuration.ConfigurationManager.AppSettings.Get(Key)
    End Function
End Class
