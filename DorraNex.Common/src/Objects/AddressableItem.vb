' Base for keyed items that have a name, an address and phone numbers, all stored in the data row
' their collection holds for them. Name reads and writes the row directly. Address and
' PhoneNumbers are helper objects created once per item and bound to fixed column names. Each
' setter calls Save(False), which writes through the containing collection unless CacheUpdates is
' on.
Option Compare Text


Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public MustInherit Class AddressableItem
    Inherits KeyedItem

#Region "Constructors"
    Protected Sub New(ByVal ContainingCollection As KeyedItemCollection, ByVal Key As String)
        MyBase.New(ContainingCollection, Key)
    End Sub
#End Region

#Region "Local Variables"
    ''' <summary>
    ''' Bound to this item's "Address", "City", "State" and "Zip" columns, and created with the
    ''' item, so every read of Address returns the same helper.
    ''' </summary>
    Private _Address As New Address(Me, "Address", "City", "State", "Zip")
    Private _Numbers As New PhoneNumbers(Me, "phone_home", "phone_office", "phone_mobile", "phone_fax")
#End Region

#Region "Properties"
    Public Property Name() As String
        Get
            ' ToString turns an empty (DBNull) column into an empty string instead of failing.
            Return DataRow("name").ToString
        End Get
        Set(ByVal Value As String)
            DataRow("name") = Value
            ' With CacheUpdates on, the change stays in the row until some caller forces a Save.
            Save(False)
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return _Address
        End Get
    End Property

    Public ReadOnly Property PhoneNumbers() As PhoneNumbers
        Get
            Return _Numbers
        End Get
    End Property
#End Region

#Region "Functions"
    ''' <summary>
    ''' Force defaults to True, so a bare Save() always writes the whole collection, while the
    ''' property setters pass False.
    ''' </summary>
    Public Overrides Sub Save(Optional ByVal Force As Boolean = True)
        If Not CacheUpdates OrElse Force Then ContainingCollection.Save()
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function
#End Region
End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
