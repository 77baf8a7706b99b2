Option Compare Text
Option Strict On
Option Explicit On

Namespace Objects

    ''' <summary>
    ''' A line item as the line item editor reads and writes it: the Description, Cost, IsTaxable
    ''' and (on an invoice's own lines) Quantity of a master or an invoice line item row.
    ''' </summary>
    Public Class InvoiceLineItem

        Public ReadOnly DataRow As DataRow

        Public Sub New(ByVal DataRow As DataRow)
            Me.DataRow = DataRow
        End Sub

        ''' <summary>Master line items have no quantity.</summary>
        Public ReadOnly Property HasQuantity() As Boolean
            Get
                Return DataRow.Table.Columns.Contains("Quantity")
            End Get
        End Property

        Public Property Description() As String
            Get
                If DataRow.IsNull("Description") Then Return Nothing
                Return CStr(DataRow("Description"))
            End Get
            Set(ByVal Value As String)
                DataRow("Description") = Value
            End Set
        End Property

        Public Property Cost() As Decimal
            Get
                If DataRow.IsNull("Cost") Then Return 0D
                Return CDec(DataRow("Cost"))
            End Get
            Set(ByVal Value As Decimal)
                DataRow("Cost") = Value
            End Set
        End Property

        Public Property IsTaxable() As Boolean
            Get
                If DataRow.IsNull("IsTaxable") Then Return False
                Return CBool(DataRow("IsTaxable"))
            End Get
            Set(ByVal Value As Boolean)
                DataRow("IsTaxable") = Value
            End Set
        End Property

        Public Property Quantity() As Integer
            Get
                If Not HasQuantity OrElse DataRow.IsNull("Quantity") Then Return 0
                Return CInt(DataRow("Quantity"))
            End Get
            Set(ByVal Value As Integer)
                If HasQuantity Then DataRow("Quantity") = Value
            End Set
        End Property

    End Class

End Namespace
