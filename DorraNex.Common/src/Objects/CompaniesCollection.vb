' Typed collection of Company items over the first table of a data set that the caller has already
' loaded, saved back to a given XML file. KeyedItemCollection handles keys and base lookups. This
' class narrows Item to Company, builds wrappers in ItemWorker (reusing any live one from the
' weak-reference set), and adds creation, search by exact name and Save. The items' property
' setters call back into Save.
Option Compare Text

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class CompaniesCollection
    Inherits KeyedItemCollection

    Private ReadOnly DataFile As System.IO.FileInfo
    Private ReadOnly DataSet As DataSet

#Region "Constructors"
    ''' <summary>
    ''' Source must already contain a table, such as one created by reading a schema, because the
    ''' base is given Tables(0).
    ''' </summary>
    Public Sub New(ByVal File As System.IO.FileInfo, ByVal Source As DataSet)
        MyBase.New(Source.Tables(0))

        DataFile = File
        DataSet = Source
    End Sub
#End Region

#Region "Properties"
    'Get a Company info item for the current request (by index number)
    Default Public Shadows ReadOnly Property Item(ByVal Index As Int32) As Company
        Get
            Return DirectCast(MyBase.Item(Index), Company)
        End Get
    End Property

    'Get a Company info item for the current request (by key of the item's corresponding data row)
    Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Company
        Get
            Return DirectCast(MyBase.Item(Key), Company)
        End Get
    End Property

    'Add a new company to our list
    Public Function Add(ByVal Name As String, _
                        Optional ByVal Street As String = Nothing, _
                        Optional ByVal City As String = Nothing, _
                        Optional ByVal State As String = Nothing, _
                        Optional ByVal Zip As String = Nothing, _
                        Optional ByVal PhoneHome As String = Nothing, _
                        Optional ByVal PhoneOffice As String = Nothing, _
                        Optional ByVal PhoneMobile As String = Nothing, _
                        Optional ByVal PhoneFax As String = Nothing) As Company
        ' The row gets a fresh key and is added to the table before the wrapper exists, because
        ' every setter used below writes into that row and calls Save(False).
        Dim NewCompanyRow As DataRow = DataTable.NewRow

        'Ensure this is unique
        NewCompanyRow("key") = GetNextAvailKey()

        'Add it to the table
        DataTable.Rows.Add(NewCompanyRow)

        Dim NewCompany As New Company(Me, NewCompanyRow("key").ToString)

        'Set info...
        NewCompany.Name = Name
        ' An argument left as Nothing leaves its column untouched, while an empty string is
        ' written. Name is always assigned.
        If Not Street Is Nothing Then NewCompany.Address.Street = Street
        If Not City Is Nothing Then NewCompany.Address.City = City
        If Not State Is Nothing Then NewCompany.Address.State = State
        If Not Zip Is Nothing Then NewCompany.Address.Zip = Zip

        If Not PhoneHome Is Nothing Then NewCompany.PhoneNumbers.Home = PhoneHome
        If Not PhoneOffice Is Nothing Then NewCompany.PhoneNumbers.Office = PhoneOffice
        If Not PhoneMobile Is Nothing Then NewCompany.PhoneNumbers.Mobile = PhoneMobile
        If Not PhoneFax Is Nothing Then NewCompany.PhoneNumbers.Fax = PhoneFax

        Return NewCompany
    End Function

    'Return the company info for this category
    Public Function [FindByName](ByVal Name As String) As Company()
        Dim CompanyRows As DataRow()
        Dim MaxIndex As Int32

        ' Quotes are doubled so the name stays one literal: O'Brien becomes the filter name =
        ' 'O''Brien'.
        CompanyRows = DataTable.Select(String.Format("name = '{0}'", CleanSQL(Name)))
        MaxIndex = CompanyRows.GetLength(0) - 1

        ' No match returns an empty array, never Nothing.
        If MaxIndex >= 0 Then
            Dim X As Int32
            Dim Results(MaxIndex) As Company

            For X = 0 To MaxIndex
                ' Each match goes through Item by key, so callers share the same wrapper as every
                ' other lookup.
                Results(X) = Item(CompanyRows(X)("key").ToString)
            Next

            Return Results
        Else
            Return New Company() {}
        End If
    End Function

    ''' <summary>
    ''' Straight quotes are doubled, so the value stays inside the filter's quoted literal;
    ''' curly apostrophes and backticks are kept as stored.
    ''' </summary>
    Private Function CleanSQL(ByVal Source As String) As String
        Return Replace(Source, "'", "''")
    End Function

#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Returns the live Company for the key when the weak-reference set still holds one, and
    ''' otherwise builds a new one.
    ''' </summary>
    Protected Overrides Function ItemWorker(ByVal Key As String) As KeyedItem
        Dim ToReturn As Company = DirectCast(ItemWeakRefs.GetExistingReference(Key), Company)
        If ToReturn Is Nothing Then ToReturn = New Company(Me, Key)

        Return ToReturn
    End Function
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Rewrites the whole data set to DataFile after committing pending row changes; it does not
    ''' create the file's directory.
    ''' </summary>
    Public Overrides Sub Save()
        'Accept Changes
        DataSet.AcceptChanges()

        'Save the dataSet's xml
        DataSet.WriteXml(DataFile.FullName)
    End Sub
#End Region

End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
