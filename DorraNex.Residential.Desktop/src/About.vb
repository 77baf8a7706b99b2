Option Compare Text

''' <summary>
''' The program's about window. It is also the splash screen of the application framework
''' (My.MyApplication.OnCreateSplashScreen), where its OK button stays hidden; AppCommands.ShowAbout
''' shows the button before showing it as a dialog.
''' </summary>
Public Class About

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        With My.Application.Info
            lblTitle.Text = .Title
            lblVersion.Text = String.Format("Version {0}", .Version.ToString)
            lblCopyright.Text = .Copyright
            lblDescription.Text = .Description
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Close()
    End Sub

End Class
