' Shows a modal choice between activating, continuing in demo mode or cancelling, and reports the
' button pressed as a DialogResult that Prompt returns from BriroZo.Utils.UI.Forms.Display.
Namespace Forms
    Public Class DemoSplashDialog

        Public Shared Function Prompt() As DialogResult

            Return BriroZo.Utils.UI.Forms.Display(New DemoSplashDialog)

        End Function

        Private Sub Button_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles btnDemoMode.Click, btnActivate.Click, btnCancel.Click

            ' One handler serves all three buttons and matches the sender by reference: activate
            ' gives OK, demo mode gives Ignore, and cancel gives Cancel.
            Select Case True
                Case Sender Is btnActivate
                    DialogResult = Windows.Forms.DialogResult.OK
                Case Sender Is btnDemoMode
                    DialogResult = Windows.Forms.DialogResult.Ignore
                Case Sender Is btnCancel
                    DialogResult = Windows.Forms.DialogResult.Cancel
            End Select

            Close()
        End Sub

    End Class
End Namespace
