' Loads the master company and contact lists, each from its own schema file plus an XML file in
' the settings directory, and exposes them as CompaniesCollection and ContactsCollection. The
' constructor loads companies first, then contacts, and each collection later saves back to the
' file it was given. Instance hands out a shared manager that is held only through a weak
' reference, so a new one, which reads both files again, is built after the previous one has been
' collected.
Option Compare Text

Imports System.IO

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class ContactManager
    Private ReadOnly CompaniesSchema As FileInfo = AppInfo.Dirs.SchemasDir("Companies.schema", True)
    Private ReadOnly ContactsSchema As FileInfo = AppInfo.Dirs.SchemasDir("Contacts.schema", True)
    ''' <summary>
    ''' The two data files are passed to the collections, which write to them on Save.
    ''' </summary>
    Private ReadOnly CompaniesFile As FileInfo = AppInfo.Dirs.SettingsDir("MasterCompanies.info", False)
    Private ReadOnly ContactsFile As FileInfo = AppInfo.Dirs.SettingsDir("MasterContacts.info", False)
    ''' <summary>
    ''' Each list has its own DataSet, so saving one list never rewrites the other's file.
    ''' </summary>
    Private CompaniesStore As New DataSet
    Private ContactsStore As New DataSet

#Region "Constructors"
    Private Sub New()
        'Extract information from company approved list
        RefreshCompanyInfo()

        'Extract information from contacts approved list
        RefreshContactInfo()
    End Sub
#End Region

#Region "Local Variables"
    Private _Companies As CompaniesCollection
    Private _Contacts As ContactsCollection
#End Region

#Region "Properties"
    Public ReadOnly Property Companies() As CompaniesCollection
        Get
            Return _Companies
        End Get
    End Property

    Public ReadOnly Property Contacts() As ContactsCollection
        Get
            Return _Contacts
        End Get
    End Property

#End Region

#Region "Private Functions"
    Private Sub RefreshCompanyInfo()
        'Clear any existing settings that may be present...
        CompaniesSchema.Refresh()
        ' Refresh drops the FileInfo's cached state so that Exists below reflects the disk right
        ' now.
        CompaniesFile.Refresh()

        'Load any existing xml Settings from file
        CompaniesStore.ReadXmlSchema(CompaniesSchema.FullName)
        ' The schema is read first so the table exists even when there is no data file; in that
        ' case the collection starts empty.
        If CompaniesFile.Exists Then CompaniesStore.ReadXml(CompaniesFile.FullName)

        '...and create a new companies collection
        _Companies = New CompaniesCollection(CompaniesFile, CompaniesStore)
    End Sub

    Private Sub RefreshContactInfo()
        'Clear any existing settings that may be present...
        ContactsSchema.Refresh()
        ContactsFile.Refresh()

        'Load any existing xml Settings from file
        ContactsStore.ReadXmlSchema(ContactsSchema.FullName)
        ' Same rule as for companies: without a data file the contacts table has only the schema's
        ' columns.
        If ContactsFile.Exists Then ContactsStore.ReadXml(ContactsFile.FullName)

        '...and create a new contacts collection
        _Contacts = New ContactsCollection(ContactsFile, ContactsStore)
    End Sub
#End Region

#Region "Singleton Instance"
    ''' <summary>
    ''' The key under which the single manager is held in s_ItemWeakRefs.
    ''' </summary>
    Private Const ITEM_WEAK_REF_KEY As String = "DorraNex.C4.Objects.ContactManager"
    Private Shared ReadOnly s_ItemWeakRefs As New BriroZo.Objects.WeakRefsCollection

    Public Shared ReadOnly Property Instance() As ContactManager
        Get
            ' Returns Nothing once the earlier manager has been garbage collected, and a new one
            ' is created below in that case.
            Dim ToReturn As ContactManager = DirectCast(s_ItemWeakRefs.GetExistingReference(ITEM_WEAK_REF_KEY), ContactManager)

            If ToReturn Is Nothing Then
                ToReturn = New ContactManager
                ' Registered right after construction so the next call in this process reuses it
                ' while it is still alive.
                s_ItemWeakRefs.HoldReference(ToReturn, ITEM_WEAK_REF_KEY)
            End If

            Return ToReturn
        End Get
    End Property
#End Region

End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
