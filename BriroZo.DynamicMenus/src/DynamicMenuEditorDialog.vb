Imports BriroZo.Utils
Imports BriroZo.Utils.UI

Public Class DynamicMenuEditorDialog

    Public Shared Sub Display(ByVal GroupName As String, Optional ByVal ParentForm As Form = Nothing)

        Utils.UI.Forms.Display(New DynamicMenuEditorDialog(GroupName), ParentForm)

    End Sub

    ''' <summary>
    ''' Private so the dialog is only created through Display, which always sets the group being
    ''' edited.
    ''' </summary>
    Private Sub New(ByVal GroupName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dmeMain.GroupName = GroupName

    End Sub

    Private Sub ButtonHandler(ByVal Sender As Object, ByVal E As EventArgs) Handles btnSave.Click, btnCancel.Click, btnReset.Click

        ' Select Case True runs the branch whose button raised the click; only Save and Cancel
        ' close the dialog.
        Select Case True
            Case Sender Is btnReset
                dmeMain.Reset(True)
            Case Sender Is btnSave
                dmeMain.Save(True)
                Me.Close()
            Case Sender Is btnCancel
                dmeMain.Reset(False)
                Me.Close()
        End Select

    End Sub

End Class
