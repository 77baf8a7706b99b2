' Reads and writes the payment date and payer on a data row by configurable column names, treating
' an absent column or DBNull as Nothing. CostInfo builds one over its own row, so both objects
' read and write that same row.
Imports System

Namespace Objects
    <CLSCompliant(True)> Public Class PaymentInfo

        #Region "Member Variables"

        Private ReadOnly DataRow As DataRow

        ''' <summary>
        ''' Default column names, replaced only by the second constructor.
        ''' </summary>
        Private ReadOnly DatePaidField As String = "DatePaid"
        Private ReadOnly PaidByField As String = "PaidBy"

        #End Region

        Public Sub New(ByVal DataRow As DataRow)
            Me.DataRow = DataRow
        End Sub

        Public Sub New(ByVal DataRow As DataRow, ByVal DatePaidField As String, ByVal PaidByField As String)
            Me.DataRow = DataRow
            Me.DatePaidField = DatePaidField
            Me.PaidByField = PaidByField
        End Sub

        ''' <summary>
        ''' Nothing for an absent column or a DBNull cell, else the raw cell value.
        ''' </summary>
        Private Function SafeGetValue(ByVal FieldName As String) As Object
            If Not DataRow.Table.Columns.Contains(FieldName) OrElse DataRow.IsNull(FieldName) Then
                Return Nothing
            Else
                Return DataRow(FieldName)
            End If
        End Function

        Public Property DatePaid() As DateTime?
            Get
                Dim datePaidValue As Object = SafeGetValue(DatePaidField)
                If datePaidValue Is Nothing Then
                    Return Nothing
                Else
                    Return CType(datePaidValue, System.Nullable(Of DateTime))
                End If
            End Get
            Set(ByVal value As DateTime?)
                ' Clears the cell first so that assigning Nothing stores DBNull.
                DataRow(DatePaidField) = DBNull.Value
                If value.HasValue Then
                    DataRow(DatePaidField) = value.Value
                End If
            End Set
        End Property

        Public Property PaidBy() As String
            Get
                ' Absent or null cells come back as Nothing, unlike CostInfo's string getters,
                ' which return an empty string.
                Return CType(SafeGetValue(PaidByField), String)
            End Get
            Set(ByVal Value As String)
                DataRow(PaidByField) = Value
            End Set
        End Property
    End Class
End Namespace
