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

    ''' <summary>
    ''' A stored name or summary as rich text for the selected-narratives templates: backslashes
    ''' and braces escaped, each line break a new paragraph. A narrative's full text is stored as
    ''' rich text and goes in as it is.
    ''' </summary>
    Public Shared Function ToRichText(ByVal PlainText As String) As String
        Return PlainText.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}").Replace(vbCrLf, "\par ").Replace(vbCr, "\par ").Replace(vbLf, "\par ")
    End Function

End Class
