Option Compare Text
Option Strict Off
Option Explicit On

Namespace DAL.InvoiceAccessTableAdapters

    ''' <summary>
    ''' The Invoices table; reading and saving rows (their VirtualColumnsXML included) is
    ''' DorraNex.Common's TableAdapterBase.
    ''' </summary>
    Public Class InvoicesTableAdapter
        Inherits DorraNex.Common.DAL.TableAdapterBase(Of InvoiceAccess.InvoicesDataTable)
        Public Sub New()
            MyBase.New("Invoices")
        End Sub
        Protected Overrides Function NewConnection() As System.Data.SqlClient.SqlConnection
            Return New System.Data.SqlClient.SqlConnection(My.Settings.MainConnectionString)
        End Function

        ''' <summary>The invoice with that ID (no row when it no longer exists).</summary>
        Public Function GetDataByID(ByVal ID As Integer) As InvoiceAccess.InvoicesDataTable
            Return Fill(SelectSQL("[ID] = @p0"), ID)
        End Function
    End Class

End Namespace
