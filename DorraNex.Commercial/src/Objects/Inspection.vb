' Represents an inspection, an item with its own folder that holds its data row, three rich-text
' sections, a cover picture, a costs file and child collections. The constructor sets up the
' address, date range and contact helpers and reads Scope, ExecutiveSummary and Conclusion from
' their .rtf files when those files exist; their setters write back to the same files at once.
' Row-backed properties write the data row and call Save(False) on every assignment. The linked
' library is found by name in MainLibrariesCollection on first read, and contacts are read and
' created through the InspectionContactsManager.
Option Compare Text
Option Explicit On
Option Infer Off
Imports System.IO
Imports DorraNex.Common.Objects
Imports BriroZo.IO
Namespace Objects
Public Class Inspection
    Inherits IVNoteBasedItem

    ''' <summary>
    ''' SiteAddress and DateRange are views over this item's row, given the column names they read
    ''' and write.
    ''' </summary>
    Public ReadOnly SiteAddress As Address
    Public ReadOnly DateRange As DateRange
    Protected _ContactManager As InspectionContactsManager
    Protected _Invoice As Invoice

    Friend Sub New(ByVal ContainingCollection As InspectionsCollection, ByVal Key As String)
        MyBase.New(ContainingCollection, Key)
        _SupportedEditMode = DorraNex.Common.Enums.SupportedEditMode.All
        _SupportedDeleteMode = DorraNex.Common.Enums.SupportedDeleteMode.All
        SiteAddress = New Address(Me, "Address", "City", "State", "Zip")
        DateRange = New DateRange(Me, "date_started", "date_completed", "is_completed", "use_times")
        _ContactManager = New InspectionContactsManager(Me)
        ' GetFileInDir is given False and the result is checked with Exists, so a missing file
        ' leaves the matching text field at Nothing while still keeping the FileInfo the setter
        ' later writes to.
        m_ScopeFile = GetFileInDir(Directory, "Scope.rtf", False)
        If m_ScopeFile.Exists Then m_Scope = ReadTextFileContents(m_ScopeFile)
        m_ExecutiveSummaryFile = GetFileInDir(Directory, "ExecutiveSummary.rtf", False)
        If m_ExecutiveSummaryFile.Exists Then m_ExecutiveSummary = ReadTextFileContents(m_ExecutiveSummaryFile)
        m_ConclusionFile = GetFileInDir(Directory, "Conclusion.rtf", False)
        If m_ConclusionFile.Exists Then m_Conclusion = ReadTextFileContents(m_ConclusionFile)
    End Sub

    Public Overrides Sub Initialize()
        With Directory
            ' Creates the Forms, Contracts and Items subfolders of the inspection folder, the
            ' places the child collections keep their files.
            EnsurePathExists(.FullName & "\Forms")
            EnsurePathExists(.FullName & "\Contracts")
            EnsurePathExists(.FullName & "\Items")

        End With
    End Sub

    ''' <summary>
    ''' Exposes the base row as the typed itemsRow so Status and Comment can use typed columns.
    ''' </summary>
    Shadows ReadOnly Property DataRow() As DataSets.InspectionsDataSet.itemsRow
        Get
            Return MyBase.DataRow
        End Get
    End Property

    Shadows Function ContainingCollection() As InspectionsCollection
        Return MyBase.ContainingCollection
    End Function


#Region " Child Collections "
    Public ReadOnly Property Buildings() As BuildingsCollection
        Get
            ' Static locals in instance getters keep one collection per Inspection, built on first
            ' read.
            Static Res As New BuildingsCollection(Me)
            Return Res
        End Get
    End Property

    Public ReadOnly Property Forms() As UserFormsCollection
        Get
            Static Res As New UserFormsCollection(Me)
            Return Res
        End Get
    End Property

    'Not sure if I want a "Library" tagged on the end of this
    Private m_Library As Library
    Public ReadOnly Property Library() As Library
        Get
            ' m_Library is set only when the lookup succeeds; after a failed lookup it stays
            ' Nothing and the search runs again on the next read.
            If m_Library Is Nothing Then
                'Use the LibraryName field in the data rowf to find it in the collection of libraries.
                Dim i As Integer
                Dim LibraryName As String
                LibraryName = CType(DataRow("library_name"), String)
                ' FindIndexByName gets the stored library_name; under Option Compare Text,
                ' comparisons made in this file ignore case.
                i = MainLibrariesCollection.FindIndexByName(LibraryName)

                'In case a library does not exist with that name
                Try
                    ' Any exception from Item, such as a bad index for a name that was not found,
                    ' is caught and turned into a Nothing result.
                    m_Library = MainLibrariesCollection.Item(i)
                Catch ex As Exception
                    m_Library = Nothing
                End Try

            End If

            Return m_Library
        End Get
    End Property


    Public ReadOnly Property Contracts() As ContractsCollection
        Get
            Static Res As New ContractsCollection(Me)
            Return Res
        End Get
    End Property

#End Region

#Region " Inspection-specific Properties "

    Public Property LastAccessed() As DateTime
        Get
            ' CType to DateTime needs last_accessed to hold a date; a DBNull value fails the
            ' conversion.
            Return CType(DataRow("last_accessed"), DateTime)
        End Get
        Set(ByVal Value As DateTime)
            DataRow("last_accessed") = Value
            Save(False)
        End Set
    End Property

    Public Property PresentAtInspection() As String
        Get
            ' Concatenating with an empty string turns a DBNull field into an empty string instead
            ' of failing the conversion, as in the fee getters below.
            Return CType(DataRow("present_at_inspection") & String.Empty, String)
        End Get
        Set(ByVal Value As String)
            DataRow("present_at_inspection") = Value
            Save(False)
        End Set
    End Property

    Public Property FeeAmount() As String
        Get
            Return CType(DataRow("fee_amount") & String.Empty, String)
        End Get
        Set(ByVal Value As String)
            DataRow("fee_amount") = Value
            Save(False)
        End Set
    End Property

    Public Property FeeTax() As String
        Get
            Return CType(DataRow("fee_tax") & String.Empty, String)
        End Get
        Set(ByVal Value As String)
            DataRow("fee_tax") = Value
            Save(False)
        End Set
    End Property

    Public Property Status() As String
        Get
            Return DataRow.status
        End Get
        Set(ByVal Value As String)
            DataRow.status = Value
            Save(False)
        End Set
    End Property

#End Region

#Region " Invoice "
    Public Function CreateInvoice() As Invoice
        ' Only one invoice may exist at a time; a second call throws until _Invoice is cleared.
        If HasInvoice Then Throw New Exception("Invoice already exists for this inspection")
        _Invoice = New Invoice(Me)
        Return _Invoice
    End Function

    Public Function RemoveInvoice() As Boolean
    End Function
    Public ReadOnly Property Invoice() As Invoice
        Get
            Return _Invoice
        End Get
    End Property

    Public ReadOnly Property HasInvoice() As Boolean
        Get
            Return Not (_Invoice Is Nothing)
        End Get
    End Property
#End Region

#Region " Cover Page"
    Public ReadOnly Property CoverPictureFileName() As String
        Get
            ' The full path is worked out on the first read and kept per instance, whether or not
            ' the picture file exists.
            Static FileName As String = GetFileInDir(Me.Directory, "cover_picture.jpg", False).FullName
            Return FileName
        End Get
    End Property

    Public ReadOnly Property CompanyInfo() As CompanyInfo
        Get
            Return DorraNex.Common.Globals.MainCompanyInfo()
        End Get
    End Property
#End Region

#Region " Comment "
    Public Property Comment() As String
        Get
            Return DataRow.Comment
        End Get
        Set(ByVal Value As String)
            DataRow.Comment = Value
            Save(False)
        End Set
    End Property
#End Region

#Region " Scope "

    Protected m_ScopeFile As FileInfo
    Protected m_Scope As String
    Public Property Scope() As String
        Get
            Return m_Scope
        End Get
        Set(ByVal Value As String)
            m_Scope = Value
            ' Writes the new text straight to Scope.rtf, the file whose contents the constructor
            ' loaded.
            WriteTextFileContents(m_ScopeFile, m_Scope)
        End Set
    End Property
#End Region

#Region " Executive Summary "

    Protected m_ExecutiveSummaryFile As FileInfo
    Protected m_ExecutiveSummary As String
    Public Property ExecutiveSummary() As String
        Get
            Return m_ExecutiveSummary
        End Get
        Set(ByVal Value As String)
            m_ExecutiveSummary = Value
            WriteTextFileContents(m_ExecutiveSummaryFile, m_ExecutiveSummary)
        End Set
    End Property

#End Region

#Region " Conclusion "
    Protected m_ConclusionFile As FileInfo
    Protected m_Conclusion As String
    Public Property Conclusion() As String
        Get
            Return m_Conclusion
        End Get
        Set(ByVal Value As String)
            m_Conclusion = Value
            WriteTextFileContents(m_ConclusionFile, m_Conclusion)
        End Set
    End Property
#End Region

    Public ReadOnly Property ProbableCostsDataFile() As FileInfo
        Get
            ' Built once per instance on first read, pointing at ProbableCosts.xml in the
            ' inspection folder whether or not that file exists yet.
            Static CostsFile As New FileInfo(Path.Combine(Directory.FullName, "ProbableCosts.xml"))
            Return CostsFile
        End Get
    End Property

    Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
        Get
            Return Enums.HeirarchyLevel.Library
        End Get
    End Property

    Public ReadOnly Property ContactManager() As InspectionContactsManager
        Get
            Return _ContactManager
        End Get
    End Property

    Public ReadOnly Property Contacts() As ContactsCollection
        Get
            Return _ContactManager.Contacts
        End Get
    End Property

    Public ReadOnly Property Client() As Contact
        Get
            ' False is passed so a missing contact of this type is not created by a read.
            Return _ContactManager.GetContactByType(InspectionContactsManager.InspectionContactType.Client, False)
        End Get
    End Property

    Public ReadOnly Property RepresentedBy() As Contact
        Get
            Return _ContactManager.GetContactByType(InspectionContactsManager.InspectionContactType.RepresentedBy, False)
        End Get
    End Property

    Public ReadOnly Property OtherContacts() As Contact()
        Get
            Dim c As Contact
            Dim ContactList As New ArrayList
            ' Walks every contact and keeps those whose Type is Other.
            For Each c In Contacts
                If c.Type = InspectionContactsManager.InspectionContactType.Other Then
                    ContactList.Add(c)
                End If
            Next
            ' An inspection with no such contacts gets an empty array, never Nothing, so callers
            ' can loop without a check.
            If ContactList.Count = 0 Then
                Return New Contact() {}
            Else
                Return CType(ContactList.ToArray(GetType(Contact)), Contact())
            End If
        End Get
    End Property

    Public Function GetOtherContactType(ByVal Type As Integer) As Contact
        ' The type is passed as a raw Integer, so codes beyond the named contact types can be
        ' looked up; False means nothing is created.
        Return _ContactManager.GetContactByType(Type, False)
    End Function

    Private Function EnsureTypeRowExists(ByVal Type As InspectionContactsManager.InspectionContactType)
        ' Passes True, unlike the read-only lookups that pass False, so a row of this type is
        ' requested even if none exists.
        Dim TypeRow As Contact = _ContactManager.GetContactByType(Type, True)
        Return TypeRow
    End Function


    ''' <summary>
    ''' Overwrites the site address and the Client and RepresentedBy contacts with fixed sample
    ''' values, making sure each contact row exists first.
    ''' </summary>
    Public Sub ResetForDemo()

        With SiteAddress
            .Street = "123 Corporate Complex Way"
            .City = "Northerntown"
            .State = "CA"
            .Zip = "07459"
        End With

        ' With Option Infer Off and no return type on EnsureTypeRowExists, ClientRow is an Object,
        ' so the member sets below bind at run time.
        Dim ClientRow = EnsureTypeRowExists(InspectionContactsManager.InspectionContactType.Client)
        With ClientRow
            .Name = "Casey Sample"
            .Company = String.Empty
            .Address.Street = "12345 Main Street"
            .Address.City = "Northridge"
            .Address.State = "CA"
            .Address.Zip = "80123"
        End With


        Dim WrittenByRow = EnsureTypeRowExists(InspectionContactsManager.InspectionContactType.RepresentedBy)
        With WrittenByRow
            .Name = "Morgan Example"
            .Company = "Example Properties, Inc."
            .Address.Street = "400 Sample Avenue"
            .Address.City = "Exampleville"
            .Address.State = "NJ"
            .Address.Zip = "00000"
        End With
    End Sub
End Class
End Namespace
