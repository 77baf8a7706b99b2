Option Compare Text
Option Strict On
Option Explicit On

Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess

''' <summary>
''' The invoices and the master line items shared by every invoice screen, each read from the
''' database when first asked for.
''' </summary>
Public Module Globals

    Private m_MainInvoicesCollection As InvoicesCollection
    Private m_MainInvoiceItemsCollection As MasterInvoiceItemsCollection

    Public ReadOnly Property MainInvoicesCollection() As InvoicesCollection
        Get
            If m_MainInvoicesCollection Is Nothing Then m_MainInvoicesCollection = New InvoicesCollection()
            Return m_MainInvoicesCollection
        End Get
    End Property

    Public ReadOnly Property MainInvoiceItemsCollection() As MasterInvoiceItemsCollection
        Get
            If m_MainInvoiceItemsCollection Is Nothing Then m_MainInvoiceItemsCollection = New MasterInvoiceItemsCollection()
            Return m_MainInvoiceItemsCollection
        End Get
    End Property

End Module
