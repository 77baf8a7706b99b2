' Contact is an AddressableItem that adds a numeric type, a title and a company name, all stored
' in its row. It can also fill itself from another contact or from a company. Each setter writes
' its column and calls Save(False). Copying from a contact overwrites fields, while copying from a
' company fills only fields that are still Nothing.
Option Compare Text

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class Contact
    Inherits AddressableItem

#Region "Constructors"
    Friend Sub New(ByVal ContactList As ContactsCollection, ByVal Key As String)
        MyBase.New(ContactList, Key)
    End Sub
#End Region

#Region "Local Variables"
    Public ReadOnly Property Contacts() As ContactsCollection
        Get
            Return DirectCast(MyBase.ContainingCollection, ContactsCollection)
        End Get
    End Property

#End Region

#Region "Properties"
    Public Property Type() As Int32
        Get
            ' CInt fails on an empty (DBNull) column, so reading Type before it was ever set
            ' raises an error.
            Return CInt(DataRow("type"))
        End Get
        Set(ByVal Value As Int32)
            DataRow("type") = Value
            Save(False)
        End Set
    End Property

    Public Property Title() As String
        Get
            ' ToString makes an empty column read as an empty string.
            Return DataRow("title").ToString
        End Get
        Set(ByVal Value As String)
            DataRow("title") = Value
            Save(False)
        End Set
    End Property

    Public Property Company() As String
        Get
            Return DataRow("company").ToString
        End Get
        Set(ByVal Value As String)
            DataRow("company") = Value
            Save(False)
        End Set
    End Property
#End Region

    'Copy certain information from the source to this contact recrod
    Public Sub CopyValuesFromContact(ByVal Source As Contact)
        ' Each assignment goes through a setter and may save on its own. Name is not copied.
        Type = Source.Type
        Title = Source.Title
        Company = Source.Company
        Address.CopyFrom(Source.Address)
        PhoneNumbers.CopyFrom(Source.PhoneNumbers)
    End Sub

    'Copy certain information from the specified company to this contact recrod
    Public Sub CopyValuesFromCompany(ByVal Source As Company)
        ' Written straight to the row without Save, so it reaches the file only on the next save
        ' of the collection.
        DataRow("company") = Source.Name

        ' Only fields that are Nothing here and set on the company are filled. An empty string
        ' counts as set, so a contact whose Street is "" keeps it.
        If Me.Address.Street Is Nothing AndAlso Not Source.Address.Street Is Nothing Then Address.Street = Source.Address.Street
        If Me.Address.City Is Nothing AndAlso Not Source.Address.City Is Nothing Then Address.City = Source.Address.City
        If Me.Address.State Is Nothing AndAlso Not Source.Address.State Is Nothing Then Address.State = Source.Address.State
        If Me.Address.Zip Is Nothing AndAlso Not Source.Address.Zip Is Nothing Then Address.Zip = Source.Address.Zip


        ' The phone numbers follow the same fill-only-if-Nothing rule as the address fields above.
        If Me.PhoneNumbers.Home Is Nothing AndAlso Not Source.PhoneNumbers.Home Is Nothing Then PhoneNumbers.Home = Source.PhoneNumbers.Home
        If Me.PhoneNumbers.Office Is Nothing AndAlso Not Source.PhoneNumbers.Office Is Nothing Then PhoneNumbers.Office = Source.PhoneNumbers.Office
        If Me.PhoneNumbers.Mobile Is Nothing AndAlso Not Source.PhoneNumbers.Mobile Is Nothing Then PhoneNumbers.Mobile = Source.PhoneNumbers.Mobile
        If Me.PhoneNumbers.Fax Is Nothing AndAlso Not Source.PhoneNumbers.Fax Is Nothing Then PhoneNumbers.Fax = Source.PhoneNumbers.Fax
    End Sub
End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
