' Shows a modal dialog to add or edit one narrative. The constructor titles the window from the
' state of the narrative's row. OnLoad fills the embedded editor from the narrative. Save writes
' the editor back to the narrative and closes the dialog only if that write succeeds.
Imports BriroZo.Utils.UI.Forms
Imports BriroZo.Components
Imports System.Data.DataRowState

Namespace Forms
Public Class NarrativeEditDialog

#Region " Methods "

    Public Shared Function Display( _
       ByVal Narrative As DorraNex.Common.Interfaces.INarrative, _
       Optional ByVal ParentForm As Form = Nothing _
       ) As DialogResult

        Return BriroZo.Utils.UI.Forms.Display(New NarrativeEditDialog(Narrative), ParentForm)

    End Function

    Private Sub New(ByVal Narrative As DorraNex.Common.Interfaces.INarrative)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Narrative = Narrative
        ' Detached and Added rows have not been stored yet, so they count as new; any other state,
        ' such as Unchanged or Modified, gets the edit title.
        Select Case Narrative.Row.RowState
            Case Detached, Added
                Me.Text = "Add Narrative"
            Case Else
                Me.Text = "Edit Narrative"
        End Select

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Dirty tracking is linked to the editor's manager and switched off while the editor is
        ' filled, so loading the narrative is not taken as a user change.
        With Me.DirtyStateManager
            .Link(Me.neMain.DirtyStateManager)
            .Enabled = False
            Me.neMain.ReadFrom(Narrative)
            .Enabled = True
        End With
    End Sub

#End Region
#Region " Members "

    Private Narrative As DorraNex.Common.Interfaces.INarrative

#End Region
#Region " Event Handlers "

    Private Sub Button_Click( _
       ByVal Sender As System.Object, _
       ByVal E As System.EventArgs _
     ) Handles btnCancel.Click, _
        btnSave.Click

        Select Case True
            Case Sender Is Me.btnCancel
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Sender Is Me.btnSave
                ' When WriteTo returns False the method exits before Close with no DialogResult
                ' set, so the dialog stays open for the user to correct the input.
                If Not Me.neMain.WriteTo(Narrative) Then Exit Sub
                Me.DialogResult = Windows.Forms.DialogResult.OK
        End Select
        Me.Close()

    End Sub

#End Region

End Class
End Namespace
