' Shows a startup dialog that lets the user choose to activate, try the demo or exit, and reports
' that choice to the caller. Display builds the form, passes it to BriroZo.Forms.Display, then
' reads DisplayResult once that call returns. Only the button handler changes DisplayResult. The
' link labels open the manual or fetch Adobe Reader.
Option Explicit On 

Imports System.Resources

Imports BriroZo
Imports BriroZo.Controls
Imports DorraNex.Common
Imports DorraNex.Common.Controls

Imports EvbenorSysInfo = DorraNex.Common.SystemInfo


Namespace Forms
Public Class DemoSplashDialog

    Enum DisplayResultEnum
        Activate
        Demo
        ExitApp
    End Enum

    ''' <summary>
    ''' Starts as ExitApp, so if the dialog closes without any button handler running, Display
    ''' reports exiting.
    ''' </summary>
    Private DisplayResult As DisplayResultEnum = DisplayResultEnum.ExitApp

    Public Shared Function Display(Optional ByVal ParentForm As Form = Nothing) As DisplayResultEnum
        Dim Form As New DemoSplashDialog
        BriroZo.Forms.Display(Form, ParentForm)
        Return Form.DisplayResult
    End Function

    Private Sub New()
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()
        UpdateUI()
    End Sub

    Private Sub UpdateUI()
        Text = AppInfo.ProductNameWithShortVer
        lblVersion.Text = AppInfo.ProductNameWithFullVer
        lblCopyright.Text = String.Format(AppInfo.CopyrightText, Now.Year)
    End Sub

    Private Sub LinkClickHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llReadManual.LinkClicked, llAdobeReader.LinkClicked
        Select Case True
            Case sender Is llAdobeReader
                Main.GetAdobeReader()
            Case sender Is llReadManual
                Main.ShowManual()
        End Select
    End Sub

    Private Sub ButtonHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click, btnActivate.Click, btnDemo.Click

        Select Case True
            Case sender Is btnActivate
                DisplayResult = DisplayResultEnum.Activate
            Case sender Is btnDemo
                DisplayResult = DisplayResultEnum.Demo
            ' btnClose lands here, as does any other sender.
            Case Else
                DisplayResult = DisplayResultEnum.ExitApp
        End Select

        Me.DialogResult = DialogResult.OK
        Me.Hide()

    End Sub

End Class
End Namespace
