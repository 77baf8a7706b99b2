Option Compare Text
Option Strict On
Option Explicit On

Imports DorraNex.Common.Invoicing.Objects

Namespace Controls
''' <summary>
''' Edits one line item: description, cost, taxable and, where the line has one, quantity.
''' </summary>
Public Class InvoiceLineItemEditor

    ''' <summary>
    ''' Shows the quantity field; master line items have none.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property ShowQuantity() As Boolean
        Get
            Return nudQuantity.Visible
        End Get
        Set(ByVal Value As Boolean)
            lblQuantity.Visible = Value
            nudQuantity.Visible = Value
        End Set
    End Property

    Public Sub Clear()
        nudQuantity.Value = 1
        txtDescription.Text = String.Empty
        txtCost.Text = 0D.ToString("F2")
        chkTaxable.Checked = False
    End Sub

    Public Sub LoadFrom(ByVal Item As InvoiceLineItem)
        Clear()
        If Item Is Nothing Then Exit Sub
        With Item
            If .HasQuantity Then nudQuantity.Value = Math.Max(nudQuantity.Minimum, Math.Min(nudQuantity.Maximum, .Quantity))
            txtDescription.Text = .Description
            txtCost.Text = .Cost.ToString("F2")
            chkTaxable.Checked = .IsTaxable
        End With
    End Sub

    ''' <summary>
    ''' Writes the fields into the item. A cost that is not an amount is refused with a message,
    ''' and nothing is written: False.
    ''' </summary>
    Public Function SaveTo(ByVal Item As InvoiceLineItem) As Boolean
        Dim Cost As Decimal
        If Not Decimal.TryParse(txtCost.Text.Trim(), Cost) Then
            MessageBox.Show(String.Format("'{0}' is not a valid cost.", txtCost.Text), _
                "Unable to Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCost.Focus()
            Return False
        End If
        With Item
            .Description = txtDescription.Text.Trim()
            .Cost = Cost
            .IsTaxable = chkTaxable.Checked
            If .HasQuantity Then .Quantity = CInt(nudQuantity.Value)
        End With
        Return True
    End Function

End Class
End Namespace
