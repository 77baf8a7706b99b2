' Wraps a cost data row, reading invoice ID, invoice number, tax rate and amounts by configurable
' column names and exposing payment details through a PaymentInfo built over the same row. Getters
' tolerate an absent column or DBNull by returning an empty string, zero or Nothing, while setters
' write straight into the row. Numbers are read by turning the cell into text and parsing it, so
' text that fails to parse also reads as zero.
Option Compare Text

Imports System

Namespace Objects
    <CLSCompliant(True)> Public Class CostInfo

        #Region "Member Variables"

        Private ReadOnly DataRow As DataRow

        ''' <summary>
        ''' Default column names; only the long constructor replaces them.
        ''' </summary>
        Private ReadOnly InvoiceIDField As String = "Invoice_ID"
        Private ReadOnly InvoiceNumberField As String = "InvoiceNumber"
        Private ReadOnly TaxRateField As String = "TaxRate"
        Private ReadOnly PreTaxAmountField As String = "PreTaxAmount"
        Private ReadOnly UntaxedAmountField As String = "UntaxedAmount"

        Public ReadOnly Payment As PaymentInfo

        #End Region

        #Region "Constructors"

        ''' <summary>
        ''' Default column names here and in the PaymentInfo.
        ''' </summary>
        Public Sub New(ByVal DataRow As DataRow)
            Me.DataRow = DataRow
            Payment = New PaymentInfo(DataRow)
        End Sub

        ''' <summary>
        ''' DatePaidField and PaidByField are passed only to the PaymentInfo.
        ''' </summary>
        Public Sub New(ByVal DataRow As DataRow, _
                       ByVal InvoiceIDField As String, _
                       ByVal InvoiceNumberField As String, _
                       ByVal TaxRateField As String, _
                       ByVal PreTaxAmountField As String, _
                       ByVal UntaxedAmountField As String, _
                       ByVal DatePaidField As String, _
                       ByVal PaidByField As String)
            Me.DataRow = DataRow

            Me.InvoiceIDField = InvoiceIDField
            Me.InvoiceNumberField = InvoiceNumberField
            Me.TaxRateField = TaxRateField
            Me.PreTaxAmountField = PreTaxAmountField
            Me.UntaxedAmountField = UntaxedAmountField

            Payment = New PaymentInfo(DataRow, DatePaidField, PaidByField)
        End Sub

        #End Region

        #Region "Private helper methods"

        Private Function SafeGetString(ByVal FieldName As String) As String
            ' Checks that the column exists before IsNull, so an absent column reads as empty
            ' instead of throwing.
            If DataRow.Table.Columns.Contains(FieldName) AndAlso Not DataRow.IsNull(FieldName) Then
                Return DataRow(FieldName).ToString
            Else
                Return String.Empty
            End If
        End Function

        ''' <summary>
        ''' Parses the cell's text with the current culture; empty or unparsable text gives 0, e.g.
        ''' "12.50" gives 12.5 where the culture uses a dot as its decimal separator.
        ''' </summary>
        Private Function SafeGetDecimal(ByVal FieldName As String) As Decimal
            Dim S As String = SafeGetString(FieldName)
            Try
                If S <> String.Empty Then
                    Return Decimal.Parse(S)
                End If
            Catch
            End Try

            Return 0D
        End Function

        ''' <summary>
        ''' Works like the decimal reader; text such as "3.5" does not parse as an integer and reads
        ''' as 0.
        ''' </summary>
        Private Function SafeGetInteger(ByVal FieldName As String) As Integer
            Dim S As String = SafeGetString(FieldName)
            Try
                If S <> String.Empty Then
                    Return Integer.Parse(S)
                End If
            Catch
            End Try

            Return 0
        End Function

        #End Region

        #Region "Public Properties"

        ''' <summary>
        ''' Zero, an absent column, DBNull and unparsable text all read as Nothing, so a stored ID
        ''' of 0 looks the same as no ID.
        ''' </summary>
        Public Property InvoiceID() As Integer?
            Get
                Dim invoiceIDValue As Integer = SafeGetInteger(InvoiceIDField)
                If invoiceIDValue <> 0 Then
                    Return invoiceIDValue
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Integer?)
                ' Clears the cell first so that assigning Nothing leaves DBNull; a value then
                ' overwrites it.
                DataRow(InvoiceIDField) = DBNull.Value
                If value.HasValue Then
                    DataRow(InvoiceIDField) = value.Value
                End If
            End Set
        End Property

        Public Property InvoiceNumber() As String
            Get
                Return SafeGetString(InvoiceNumberField)
            End Get
            Set(ByVal Value As String)
                ' Unlike the getters, setters need the column to exist in the table.
                DataRow(InvoiceNumberField) = Value
            End Set
        End Property

        Public Property TaxRate() As Decimal
            Get
                Return SafeGetDecimal(TaxRateField)
            End Get
            Set(ByVal Value As Decimal)
                DataRow(TaxRateField) = Value
            End Set
        End Property

        Public Property PreTaxAmount() As Decimal
            Get
                Return SafeGetDecimal(PreTaxAmountField)
            End Get
            Set(ByVal Value As Decimal)
                DataRow(PreTaxAmountField) = Value
            End Set
        End Property

        Public Property UntaxedAmount() As Decimal
            Get
                Return SafeGetDecimal(UntaxedAmountField)
            End Get
            Set(ByVal Value As Decimal)
                DataRow(UntaxedAmountField) = Value
            End Set
        End Property

        #End Region
    End Class
End Namespace
