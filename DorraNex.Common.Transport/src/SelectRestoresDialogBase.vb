' Shows restorable items in a checked list box and runs a restore on the ones that are checked. A
' derived dialog fills the list through AddToImportList and overrides DoRestore, which reads
' GetImportListCheckedItems. The Restore button needs at least one checked item, then hides the
' form and calls DoRestore. SingleRestore and RestoreAll check items in code and call DoRestore
' without any click, then return the form's DialogResult.
Imports BriroZo.Exceptions

Public Class SelectRestoresDialogBase

    '/ -----------------------------------------------------------------------------------------
    '/ <summary>sCons Contains all of the application constants for this form group.</summary>
    '/ -----------------------------------------------------------------------------------------
    Private Class sCons

        Public Const MSGBOXTITLE As String = "Report List Importer"

    End Class

    '/ -----------------------------------------------------------------------------------------
    '/ <summary>This method must be overridden in all classes inheriting this type.</summary>
    '/ -----------------------------------------------------------------------------------------
    Protected Overridable Sub DoRestore()

        ' Throwing here means the Restore button, SingleRestore and RestoreAll all fail unless a
        ' derived class overrides this method.
        Throw New MustOverrideMemberException("DoRestore", "SelectRestoresDialogBase")

    End Sub

#Region " Events "

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnSelectAll.Click

        OnSelectAllClick()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnClose.Click

        OnCloseClick()

    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnRestore.Click

        OnRestoreClick()

    End Sub

    Protected Sub New()

        InitializeComponent()

    End Sub

#End Region

#Region " Overridable Events "

    Protected Overridable Sub OnSelectAllClick()

        Dim i As Integer
        With Me.clbRestoreList
            ' With an empty list the loop runs zero times.
            For i = 0 To .Items.Count - 1
                .SetItemChecked(i, True)
            Next i
        End With

    End Sub

    Protected Overridable Sub OnCloseClick()

        Me.Close()

    End Sub

    Protected Overridable Sub OnRestoreClick()

        ' With zero checked items the form stays visible so the user can choose again. Otherwise
        ' the form is hidden before DoRestore runs.
        Select Case Me.clbRestoreList.CheckedItems.Count
            Case 0
                MsgBox("Please select an item to restore.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, sCons.MSGBOXTITLE)
                Exit Sub
            Case Else
                Me.Hide()
                DoRestore()
        End Select

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        MyBase.OnLoad(e)

    End Sub

#End Region

    Protected Sub AddToImportList(ByVal item As Object)

        Me.clbRestoreList.Items.Add(item)

    End Sub

    Protected Function GetImportListCheckedItems() As System.Windows.Forms.CheckedListBox.CheckedItemCollection

        Return Me.clbRestoreList.CheckedItems

    End Function

    Protected Overloads Function SingleRestore() As System.Windows.Forms.DialogResult

        ' Only index 0 is checked, and an empty list makes SetItemChecked throw. The check for
        ' zero items and the Hide call are skipped here.
        Me.clbRestoreList.SetItemChecked(0, True)

        DoRestore()

        ' This is the value DoRestore leaves, or None if DoRestore never sets it.
        Return Me.DialogResult

    End Function

    Protected Overloads Function RestoreAll() As System.Windows.Forms.DialogResult

        ' A derived override of OnSelectAllClick also changes which items RestoreAll checks.
        OnSelectAllClick()

        DoRestore()

        Return Me.DialogResult

    End Function

End Class
