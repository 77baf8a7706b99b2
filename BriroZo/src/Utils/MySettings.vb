Imports BriroZo.Utils
Namespace Utils
Public Class MySettings
    Private Sub New()
    End Sub

    Public Shared AssignConnectionString As AssignConnectionStringDelegate

    Public Shared Function GetCommonConnectionStringBuilder() As System.Data.SqlClient.SqlConnectionStringBuilder
        Return GetCommonConnectionStringBuilder("MainConnectionString")
    End Function

    Public Shared Function GetCommonConnectionStringBuilder(ByVal AppConfigConnectionStringName As String) As System.Data.SqlClient.SqlConnectionStringBuilder

        ' When IsRunTime is False this returns Nothing, so callers must handle Nothing.
        If Utils.Development.IsRunTime Then

            'Create the output
            Dim NC As New System.Data.SqlClient.SqlConnectionStringBuilder
            Dim ConnectionString As String = Nothing

            Try
                'Load the connection string from the app.config file
                ConnectionString = AppConfig.GetAppSetting(AppConfigConnectionStringName).Trim

                ' Trim runs first, so a value made only of spaces counts as missing.
                If (ConnectionString Is Nothing) OrElse (ConnectionString.Length = 0) Then
                    Throw New Exception
                End If

            Catch ex As Exception
                'If the connection string is missing, tell the user and then exit the application
                MsgBox( _
                    String.Format( _
                        "The connection string named {0} in the <appSettings> section of '[app].config' is missing", _
                        AppConfigConnectionStringName), _
                    MsgBoxStyle.Exclamation, _
                    "Missing Connection String")
                Application.Exit()
                Environment.Exit(0)
            End Try

            Try
                'Try to assign the connection string
                NC.ConnectionString = ConnectionString
            Catch ex As Exception
                'If the connection string won't take, tell the user and then exit the application
                MsgBox( _
                    "The following is not a valid connection string: " & ControlChars.NewLine & ControlChars.NewLine & _
                    ConnectionString & ControlChars.NewLine & ControlChars.NewLine & _
                    "The application will now exit.", _
                    MsgBoxStyle.Exclamation, _
                    "Invalid Connection String")

                Application.Exit()
                Environment.Exit(0)

            End Try

            'Return the connection
            Return NC

        Else
            Return Nothing

        End If

    End Function

End Class
End Namespace
