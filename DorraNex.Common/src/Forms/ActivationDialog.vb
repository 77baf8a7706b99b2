Option Explicit On
Option Strict On
Option Infer On

Imports System.Windows.Forms
Imports DorraNex.Common.Options

Namespace Forms
''' <summary>
''' Asks for the product key and the activation code that go with this machine's ID, and keeps
''' them as the licence ("product key|activation code" in the common options) only when they
''' activate this machine. No activation service is contacted.
''' </summary>
Public Class ActivationDialog

    Public Shared Function Display(ByVal ParentForm As Form) As DialogResult
        Dim dlg As New ActivationDialog
        Return BriroZo.Utils.UI.Forms.Display(dlg, ParentForm)
    End Function

    Private Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtMachineID.Text = Security.GetMachineID()
        txtProductKey.Text = Security.LicenseKey

    End Sub

    ''' <summary>
    ''' Records the key and code and saves the options when they activate this machine; a pair
    ''' that does not is not kept, and False is returned.
    ''' </summary>
    Public Shared Function Activate(ByVal ProductKey As String, ByVal ActivationCode As String) As Boolean
        Dim Options As ProgramOptionsBase = ProgramOptionsBase.Singleinstance
        Dim Previous As String = Options.CommonOptions.SecurityLicense
        Options.CommonOptions.SecurityLicense = String.Format("{0}|{1}", ProductKey.Trim.ToUpper, ActivationCode.Trim.ToUpper)
        If Security.IsActivated Then
            Options.Save()
            Return True
        End If
        Options.CommonOptions.SecurityLicense = Previous
        Return False
    End Function

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        txtProductKey.Focus()
    End Sub

    Private Sub Textbox_TextChanged(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles txtProductKey.TextChanged, txtActivationCode.TextChanged
        ' Activate stays disabled until both the key and the code are filled in.
        btnActivate.Enabled = txtProductKey.Text.Trim.Length > 0 AndAlso txtActivationCode.Text.Trim.Length > 0
    End Sub

    Private Sub btnActivate_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles btnActivate.Click
        If Activate(txtProductKey.Text, txtActivationCode.Text) Then
            DialogResult = DialogResult.OK
        Else
            ' The dialog stays open, so the code can be entered again or the dialog cancelled.
            MsgBox("Invalid Activation Code", MsgBoxStyle.Exclamation, "Security Error")
        End If
    End Sub

End Class
End Namespace
