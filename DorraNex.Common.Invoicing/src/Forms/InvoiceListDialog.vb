' Shows an invoice list in a dialog, using the main invoice collection when no collection is
' passed. One click handler serves every button by comparing the sender, and the line-items button
' opens the master line-item manager.
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess
Imports BriroZo.Utils

Namespace Forms
Public Class InvoiceListDialog

#Region "Public API"
    Public Overloads Shared Function Display(ByVal ParentForm As Form) As DialogResult
        Return Display(Globals.MainInvoicesCollection, ParentForm)
    End Function

    Public Overloads Shared Function Display(ByVal Invoices As InvoicesCollection, ByVal ParentForm As Form) As DialogResult
        Return UI.Forms.Display(New InvoiceListDialog(Invoices), ParentForm)
    End Function
#End Region

#Region "Constructors"
    Private Sub New(ByVal Invoices As InvoicesCollection)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The list control takes the collection passed to Display, so it shows the main collection
        ' or the caller's one.
        ilMain.Invoices = Invoices
    End Sub
#End Region

#Region "Event Handlers"

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnPreview.Click, btnPrint.Click, btnClose.Click, btnLineItems.Click

        With Sender
            Select Case True
                Case (Sender Is Me.btnPreview)
                Case (Sender Is Me.btnPrint)
                Case (Sender Is Me.btnClose)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                Case (Sender Is Me.btnLineItems)
                    ' The manager opens with this dialog as its parent; its result is ignored and
                    ' this dialog stays open.
                    MasterInvoiceLineItemManagerDialog.Display(Me)
            End Select
        End With

    End Sub

#End Region

End Class
End Namespace
