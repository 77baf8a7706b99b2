Option Compare Text

Imports DorraNex.Common.Invoicing
Imports DorraNex.Common.Invoicing.DAL

Public NotInheritable Class ResidentialCommon

    Private Sub New()
    End Sub

    Public Shared Sub DeleteInvoice(ByVal InvoiceID As Integer)

        Dim Invoice As InvoiceAccess.InvoicesRow = Common.Invoicing.Globals.MainInvoicesCollection.GetRowByID(InvoiceID)
        ' Unknown IDs are ignored without error.
        If Invoice Is Nothing Then Return

        Invoice.Delete()
        ' Delete only marks the row; Update writes the removal.
        Common.Invoicing.Globals.MainInvoicesCollection.TableAdapter.Update(Invoice)

    End Sub

    Public Const ShortVersionName As String = "R5"

End Class
