' Edits one invoice line-item row in a modal dialog, opened through the shared Display helper. The
' row is wrapped in an InvoiceLineItem for the editor control to load on construction and save
' into on Save. When the sync box is checked, the saved description, cost and taxability are also
' copied into the master line-item collection.
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess
Imports DorraNex.Common.Invoicing.Objects

Namespace Forms
Public Class InvoiceLineItemEditorDialog

    Private LineItem As InvoiceLineItemsRow

#Region "Public API"

    Public Shared Function Display(ByVal LineItem As InvoiceLineItemsRow) As DialogResult
        Return Display(LineItem, Nothing)
    End Function

    Public Shared Function Display(ByVal LineItem As InvoiceLineItemsRow, ByVal ParentForm As Form) As DialogResult

        Return BriroZo.Utils.UI.Forms.Display(New InvoiceLineItemEditorDialog(LineItem), ParentForm)

    End Function

#End Region

#Region "Constructors"

    Private Sub New(ByVal LineItem As InvoiceLineItemsRow)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.LineItem = LineItem

        ilieMain.ShowQuantity = True
        ilieMain.LoadFrom(New InvoiceLineItem(LineItem))
    End Sub
#End Region

#Region "Event Handlers"

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnSave.Click, btnCancel.Click
        With Sender
            Select Case True
                Case (Sender Is Me.btnSave)
                    Me.Save()
                Case (Sender Is Me.btnCancel)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
            End Select
        End With
    End Sub

#End Region

#Region "Form Methods"

    Private Sub Save()
        ' SaveTo writes into a new wrapper around the same row; if it returns False nothing else
        ' runs and the dialog stays open so the user can correct the values.
        If ilieMain.SaveTo(New InvoiceLineItem(Me.LineItem)) Then
            Me.LineItem.IsSelected = True

            ' Update the master resource if selected.
            If (chkSyncMaster.Checked) Then
                ' The master entry is matched by the line's description after saving, so a changed
                ' description finds no match and adds a new master row instead of updating the old
                ' one.
                Dim TargetItem As MasterInvoiceLineItemsRow = Globals.MainInvoiceItemsCollection.FindItemByDescription(Me.LineItem.Description)

                If (TargetItem Is Nothing) Then
                    TargetItem = Globals.MainInvoiceItemsCollection.CreateNewRow()
                End If

                With TargetItem
                    .Description = Me.LineItem.Description
                    .Cost = Me.LineItem.Cost
                    .IsTaxable = Me.LineItem.IsTaxable
                    ' Master entries are stored unselected even though the invoice's own line was
                    ' just marked selected.
                    .IsSelected = False
                End With
                Globals.MainInvoiceItemsCollection.Save(TargetItem)
            End If

            ' OK is set only after the row and any master sync have been saved, so callers can
            ' treat OK as a completed edit.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

#End Region

End Class
End Namespace
