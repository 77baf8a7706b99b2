Option Explicit On
Option Strict On
Option Infer On

Imports System.Windows.Forms
Imports BriroZo.Utils.UI

Namespace Forms
Public Class GoToMeetingDialog

    Public Shared Sub Prompt(ByVal ParentForm As Form)
        Dim dlg As New GoToMeetingDialog
        If BriroZo.Utils.UI.Forms.Display(dlg, ParentForm) = DialogResult.OK Then
            ' Runs only on OK, which the Join button returns.
            Common.Globals.OpenWithShell(String.Format("http://www.gotomeeting.com/join/{0}", dlg.MeetingID))
        End If
    End Sub

    Private Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public ReadOnly Property MeetingID() As String
        Get
            ' Dashes are removed, so "123-456-789" becomes "123456789" before it goes into the
            ' join URL.
            Return txtMeetingID.Text.Replace("-", String.Empty).Trim
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        txtMeetingID.Focus()
    End Sub

    Private Sub Textbox_TextChanged(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles txtMeetingID.TextChanged
        ' Join stays disabled until the trimmed text is exactly three groups of three digits with
        ' optional dashes. MaxLength 11 fits nine digits plus two dashes.
        btnJoin.Enabled = txtMeetingID.Text IsNot Nothing AndAlso _
                          txtMeetingID.Text.Trim.Length > 0 AndAlso _
                          System.Text.RegularExpressions.Regex.IsMatch(txtMeetingID.Text.Trim, "^\d{3}-?\d{3}-?\d{3}$")
    End Sub

End Class
End Namespace
