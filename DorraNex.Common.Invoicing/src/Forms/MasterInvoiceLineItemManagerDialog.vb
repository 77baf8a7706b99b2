Option Compare Text
Option Strict On
Option Explicit On

Namespace Forms
''' <summary>
''' The master list of invoice line items (the price list new invoices start from), edited in
''' place: every add, update and delete is saved at once.
''' </summary>
Public Class MasterInvoiceLineItemManagerDialog

    Public Shared Function Display(ByVal ParentForm As Form) As DialogResult
        Return BriroZo.Utils.UI.Forms.Display(New MasterInvoiceLineItemManagerDialog(), ParentForm)
    End Function

    Private Sub New()
        InitializeComponent()
        If BriroZo.Utils.Development.IsRunTime Then mlimMain.Items = Globals.MainInvoiceItemsCollection
    End Sub

    Private Sub btnClose_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
