' Loads, converts and saves the contacts kept for one inspection in InspectionContacts.info inside
' the inspection's directory. The constructor fixes the file path and calls RefreshContactInfo.
' That method loads the Contacts schema into ContactsStore, then either reads the file as it is
' or, when IsContactsFileOutdated finds the older layout, rebuilds it through Translatedata.
' Translatedata also pushes each converted contact, and its company when one is named, into the
' global MainContactManager. Afterwards Contacts wraps the same file and store, Save writes it
' subject to CacheUpdates, and GetContactByType finds the single contact with a given Type number.
Option Compare Text

Imports DorraNex.Common
Imports DorraNex.Common.Cmds
Imports DorraNex.Common.Globals
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Utilities
Imports BriroZo.IO

Imports System.Xml
Imports IO = System.IO

Namespace Objects

    Public Class InspectionContactsManager

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Declarations "

#Region " Setup "

        ''' <summary>
        ''' RepresentedBy takes the next value, 2. GetContactByType compares a plain Integer against
        ''' the stored Type column, so these members are matched by their numbers.
        ''' </summary>
        Public Enum InspectionContactType
            Other = 0
            Client = 1
            RepresentedBy
        End Enum

#End Region

#Region " Members, Constants & Variables "

        ''' <summary>
        ''' Read into ContactsStore before any data, so the file is loaded into the schema's tables
        ''' instead of tables inferred from the XML.
        ''' </summary>
        Private ReadOnly ContactsSchema As IO.FileInfo = AppInfo.Dirs.SchemasDir("Contacts.schema", True)
        Private ContactsFile As IO.FileInfo
        ''' <summary>
        ''' Passed both to the temporary collection in Translatedata and to _Contacts, so both work
        ''' on one DataSet.
        ''' </summary>
        Private ContactsStore As New DataSet

        ''' <summary>
        ''' True by default, which makes Save write only when forced; Save's Force also defaults to
        ''' True, so a plain Save() still writes.
        ''' </summary>
        Private _CacheUpdates As Boolean = True
        Private _Inspection As Inspection
        Private _Contacts As ContactsCollection

#End Region

#End Region
        '//end declarations and setup ---------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Construction "

        Public Sub New(ByVal ParentItem As Inspection)

            _Inspection = ParentItem

            '//populate the ContactsFile and ContactsStore object (probably should be mostly re-factored into another public method)
            ContactsFile = New IO.FileInfo(BriroZo.IO.FixPath(_Inspection.Directory.FullName, True) & "InspectionContacts.info")
            ' Needs ContactsFile set first. It also builds _Contacts, so Contacts is not Nothing
            ' once the constructor returns normally.
            RefreshContactInfo()

        End Sub

#End Region
        '//end construction ------------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Properties "

        ReadOnly Property Contacts() As ContactsCollection
            Get
                Return _Contacts
            End Get
        End Property

        Public Property CacheUpdates() As Boolean
            Get
                Return _CacheUpdates
            End Get
            Set(ByVal Value As Boolean)
                _CacheUpdates = Value
            End Set
        End Property

#End Region
        '//End Properties ---------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Methods "

#Region " Contact File Helper Methods "

        ''' <summary>
        ''' Returns False for a missing file, so RefreshContactInfo only converts files that exist.
        ''' The older layout is recognised by any attribute on the document's second child node,
        ''' which is the root element when an XML declaration comes first; otherwise the file is
        ''' treated as current.
        ''' </summary>
        Private Function IsContactsFileOutdated() As Boolean

            '// if the file does not exist, then it is not outdated.
            If Not ContactsFile.Exists Then Return False

            '// Open document
            Dim XmlDoc As New XmlDocument
            ' With no resolver, external DTDs or entities referenced by the file are not fetched
            ' while loading.
            XmlDoc.XmlResolver = Nothing
            XmlDoc.Load(ContactsFile.FullName)

            '//return true if the second node of the document has *at least* one attribute.
            Return (XmlDoc.ChildNodes(1).Attributes.Count > 0)

        End Function


        ''' <summary>
        ''' Converts an old-layout file row by row. The file is read into a DataSet with no schema,
        ''' so its columns are inferred, and only the first table is used. Each row becomes a
        ''' contact in a temporary collection over ContactsFile and ContactsStore and is copied into
        ''' the global contact manager. When the row names a company, it also yields a global
        ''' company with the row's address and phone numbers. DBNull cells become empty strings
        ''' through ToString.
        ''' </summary>
        Private Sub Translatedata()

            '// get the collection and tables ready.
            Dim TempContactsCollection As New ContactsCollection(ContactsFile, ContactsStore)
            Dim TempDS As New DataSet
            TempDS.ReadXml(ContactsFile.FullName)

            '//iterate through contacts portion and convert the data to company and contacts (and addresses and PPs, of course)
            If TempDS.Tables.Count > 0 Then
                Dim ContactsDT As DataTable = TempDS.Tables(0)
                Dim TableRow As DataRow
                Dim NewContact As Contact


                '// if the contact table is empty, then leave now.
                If ContactsDT.Rows.Count = 0 Then
                    ' An empty table still saves the temporary collection before leaving, as the
                    ' end of the loop does.
                    TempContactsCollection.Save() : Exit Sub
                End If


                '//iterate through tables.
                For Each TableRow In ContactsDT.Rows

                    '// create the new contact.
                    NewContact = TempContactsCollection.Add(TableRow.Item("Name").ToString(), CType(TableRow.Item("Type"), Integer))
                    With NewContact
                        .Title = TableRow.Item("Title").ToString()
                        .Address.Street = TableRow.Item("Address").ToString()
                        .Address.City = TableRow.Item("City").ToString()
                        .Address.State = TableRow.Item("State").ToString()
                        .Address.Zip = TableRow.Item("ZipCode").ToString()
                        .PhoneNumbers.Home = TableRow.Item("Home").ToString()
                        .PhoneNumbers.Office = TableRow.Item("Office").ToString()
                        .PhoneNumbers.Mobile = TableRow.Item("Mobile").ToString()
                        .PhoneNumbers.Fax = TableRow.Item("Fax").ToString()
                        ' Trimmed so that a name made only of spaces counts as empty in the
                        ' company check below.
                        .Company = TableRow.Item( _
                            "CompanyName").ToString().Trim

                        '// save.
                        NewContact.Save(True)


                        '//----------------------- save and update on the global CONTACTS MANAGER ------------------------------------------
                        '// save the contact to the contact manager collection.
                        Dim CMcontact As Contact = Globals.MainContactManager.Contacts.Add(.Name, .Type)
                        ' Copies the values just set on NewContact into the global contact; that
                        ' contact and the whole global collection are then saved for every row.
                        CMcontact.CopyValuesFromContact(NewContact)
                        CMcontact.Save(True)
                        Globals.MainContactManager.Contacts.Save()

                        '//----------------------- create company (if needed) and save it to MAIN contact manager -------------------------
                        If Not (.Company Is Nothing) AndAlso (.Company.Length > 0) Then
                            ' Adds the company by name only. Its address and phone numbers are
                            ' then set from the same table row, not from NewContact.
                            Dim NewCompany As Company = Globals.MainContactManager.Companies.Add(.Company, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                            With NewCompany
                                .Address.Street = TableRow.Item("Address").ToString()
                                .Address.City = TableRow.Item("City").ToString()
                                .Address.State = TableRow.Item("State").ToString()
                                .Address.Zip = TableRow.Item("ZipCode").ToString()
                                .PhoneNumbers.Home = TableRow.Item("Home").ToString()
                                .PhoneNumbers.Office = TableRow.Item("Office").ToString()
                                .PhoneNumbers.Mobile = TableRow.Item("Mobile").ToString()
                                .PhoneNumbers.Fax = TableRow.Item("Fax").ToString()
                                .Save(True)
                            End With
                            Globals.MainContactManager.Companies.Save()
                        End If
                    End With

                Next

                '// save all contacts for the inspection to this local contacts object
                TempContactsCollection.Save()

            End If

        End Sub

        Private Sub RefreshContactInfo()

            ' FileInfo keeps the state from its first query; Refresh makes Exists reflect the disk
            ' now.
            ContactsSchema.Refresh()
            ContactsFile.Refresh()

            ContactsStore.ReadXmlSchema(ContactsSchema.FullName)
            ' Without a file the store keeps only the schema's empty tables, and Contacts starts
            ' empty.
            If ContactsFile.Exists Then

                '// is the file outdated?
                If IsContactsFileOutdated() Then

                    '// is the data file "older" than the current schema
                    '// translate the data and read the new xml
                    Translatedata()
                    ' The converted data is not read back with ReadXml here; Contacts below is
                    ' built on the ContactsStore that Translatedata's collection also used.
                    ' Refresh updates the cached file state after the conversion's saves.
                    ContactsFile.Refresh()

                Else

                    '// the data is good and can be used as-is, so no conversion required.
                    ContactsStore.ReadXml(ContactsFile.FullName)

                End If

            End If

            _Contacts = New ContactsCollection(ContactsFile, ContactsStore)

        End Sub

#End Region

        ''' <summary>
        ''' Force is an Object converted to Boolean for OrElse. Writes when caching is off or Force
        ''' is true: with CacheUpdates True, Save(False) writes nothing, while with CacheUpdates
        ''' False, Save(False) writes.
        ''' </summary>
        Public Sub Save(Optional ByVal Force As Object = True)
            'save contacts 
            If Not CacheUpdates OrElse Force Then _Contacts.Save()
        End Sub

        ''' <summary>
        ''' Filters Contacts.DataTable with an expression such as [Type] = 1. No match returns
        ''' Nothing, or a new unnamed contact of that type when CreateIfNull is True. One match is
        ''' fetched through the collection by its key column. Two or more matches throw, so at most
        ''' one contact per type is expected.
        ''' </summary>
        Public Function GetContactByType(ByVal Type As Integer, _
                    Optional ByVal CreateIfNull As Boolean = False) As Contact

            Dim drs As DataRow() = Contacts.DataTable.Select(String.Format("[Type] = {0}", Type))
            Select Case drs.Length
                Case 0
                    'no IVBaseItem with the specified Type
                    If CreateIfNull Then
                        Return Contacts.Add(Nothing, Type)
                    Else
                        Exit Function
                    End If

                Case 1
                    'this is what we want
                    Return Contacts(drs(0).Item("key").ToString())

                Case Else
                    'more than one IVBaseItem with the specified Type
                    Throw New Exception("Too many rows returned.")
            End Select

        End Function

#End Region
        '//End Methods ------------------------------------------------------------------------------------

    End Class

End Namespace
