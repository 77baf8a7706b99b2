' Company is an AddressableItem with no columns of its own, so its name, address and phone numbers
' all come from the base class. Companies returns the owning collection as its concrete type.
Option Compare Text

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class Company
    Inherits AddressableItem

#Region "Constructors"
    ''' <summary>
    ''' Friend, so only code in this assembly, such as CompaniesCollection, creates companies.
    ''' </summary>
    Friend Sub New(ByVal CompanyList As CompaniesCollection, ByVal Key As String)
        MyBase.New(CompanyList, Key)
    End Sub
#End Region

#Region "Local Variables"
    Public ReadOnly Property Companies() As CompaniesCollection
        Get
            ' The cast cannot fail, because the only constructor accepts nothing but a
            ' CompaniesCollection.
            Return DirectCast(MyBase.ContainingCollection, CompaniesCollection)
        End Get
    End Property
#End Region

End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
