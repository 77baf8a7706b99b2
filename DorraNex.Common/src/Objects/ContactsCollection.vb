Option Compare Text

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class ContactsCollection
    Inherits KeyedItemCollection

    Private ReadOnly DataFile As System.IO.FileInfo
    Private ReadOnly DataSet As DataSet

#Region "Constructors"
    Public Sub New(ByVal File As System.IO.FileInfo, ByVal Source As DataSet)
        ' The collection works on the first table only; the DataSet is kept so Save can write
        ' every table back to the same file.
        MyBase.New(Source.Tables(0))

        DataFile = File
        DataSet = Source
    End Sub
#End Region

#Region "Properties"
    'Get a Contact info item for the current request (by index number)
    Default Public Shadows ReadOnly Property Item(ByVal Index As Int32) As Contact
        Get
            Return DirectCast(MyBase.Item(Index), Contact)
        End Get
    End Property

    'Get a Contact info item for the current request (by key of the item's corresponding data row)
    Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Contact
        Get
            Return DirectCast(MyBase.Item(Key), Contact)
        End Get
    End Property

    'Add a new contact to our list
    Public Function Add(ByVal Name As String, Optional ByVal Type As Int32 = -1) As Contact
        ' The key is set before Rows.Add so the row enters the table with its identity, and the
        ' Contact is made from that key after the row is in the table.
        Dim NewContactRow As DataRow = DataTable.NewRow

        'Ensure this is unique
        NewContactRow("key") = GetNextAvailKey()

        'Add it to the table
        DataTable.Rows.Add(NewContactRow)

        Dim NewContact As New Contact(Me, NewContactRow("key").ToString)

        ' Nothing for Name and -1 for Type both mean leave the column unset, so -1 cannot be
        ' stored through Add. Each setter calls Save(False) and may write the file.
        If Not Name Is Nothing Then NewContact.Name = Name
        If Type <> -1 Then NewContact.Type = Type

        Return NewContact
    End Function

    'Return the contact info for this category
    Public Function [FindByName](ByVal Name As String) As Contact()
        Dim ContactRows As DataRow()
        Dim MaxIndex As Int32

        ' Option Compare Text does not reach DataTable.Select; the name match follows the table's
        ' own case rules.
        ContactRows = DataTable.Select(String.Format("name = '{0}'", CleanSQL(Name)))
        MaxIndex = ContactRows.GetLength(0) - 1

        If MaxIndex >= 0 Then
            Dim X As Int32
            Dim Results(MaxIndex) As Contact

            For X = 0 To MaxIndex
                Results(X) = Item(ContactRows(X)("key").ToString)
            Next

            Return Results
        Else
            ' No match gives an empty array, never Nothing.
            Return New Contact() {}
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
    Protected Overrides Function ItemWorker(ByVal Key As String) As KeyedItem
        ' A live instance for this key is reused, so callers share one object per row; a new one
        ' is made only when none is held.
        Dim ToReturn As Contact = DirectCast(ItemWeakRefs.GetExistingReference(Key), Contact)
        If ToReturn Is Nothing Then ToReturn = New Contact(Me, Key)

        Return ToReturn
    End Function
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' AcceptChanges runs first, so the written XML holds current values and rows deleted since the
    ''' last save are dropped.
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
