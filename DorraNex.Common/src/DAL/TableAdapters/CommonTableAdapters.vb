Option Compare Text
Option Strict Off
Option Explicit On

' The TableAdapters of the Common data sets, with the queries their callers use; reading and
' saving rows is TableAdapterBase's. Parameters are @p0, @p1, ... in the order given.

Namespace DAL.CompanyInfoAccessTableAdapters
    Public Class CompanyInfoTableAdapter
        Inherits TableAdapterBase(Of CompanyInfoAccess.CompanyInfoDataTable)
        Public Sub New()
            MyBase.New("CompanyInfo")
        End Sub
    End Class
End Namespace

Namespace DAL.InspectorAccessTableAdapters
    Public Class InspectorsTableAdapter
        Inherits TableAdapterBase(Of InspectorAccess.InspectorsDataTable)
        Public Sub New()
            MyBase.New("Inspectors")
        End Sub
    End Class
End Namespace

Namespace DAL.NarrativeTypeAccessTableAdapters
    Public Class NarrativeTypesTableAdapter
        Inherits TableAdapterBase(Of NarrativeTypeAccess.NarrativeTypesDataTable)
        Public Sub New()
            MyBase.New("NarrativeTypes")
        End Sub
    End Class
End Namespace

Namespace DAL.AffiliationsAccessTableAdapters
    ''' <summary>The Affiliations rows without their full-size image.</summary>
    Public Class AffiliationThumbnailsTableAdapter
        Inherits TableAdapterBase(Of AffiliationsAccess.AffiliationThumbnailsDataTable)
        Public Sub New()
            MyBase.New("Affiliations")
        End Sub
        Public Overrides Function GetData() As AffiliationsAccess.AffiliationThumbnailsDataTable
            Return Fill("SELECT [ID], [Caption], [Sort], [ThumbnailData], [Selected], [VirtualColumnsXML] FROM [Affiliations] ORDER BY [Sort]")
        End Function
    End Class
End Namespace

Namespace DAL.ContactsAccessTableAdapters
    Public Class ContactsTableAdapter
        Inherits TableAdapterBase(Of ContactsAccess.ContactsDataTable)
        Public Sub New()
            MyBase.New("Contacts")
        End Sub

        ''' <summary>
        ''' Contacts whose name, job title and company contain the given text and that have the
        ''' given contact type (by name); Nothing or empty leaves a filter out. The job title is
        ''' kept in VirtualColumnsXML, so it is filtered after reading.
        ''' </summary>
        Public Function GetFilteredData(ByVal Name As String, ByVal JobTitle As String, ByVal Company As String, ByVal ContactType As String) As ContactsAccess.ContactsDataTable
            Dim Table As ContactsAccess.ContactsDataTable = Fill(SelectSQL( _
                "(@p0 IS NULL OR [Name] LIKE '%' + @p0 + '%') AND (@p1 IS NULL OR [Company] LIKE '%' + @p1 + '%') AND " & _
                "(@p2 IS NULL OR [ID] IN (SELECT ctc.[Contact_ID] FROM [ContactsToContactTypes] ctc INNER JOIN [ContactTypes] ct ON ct.[ID] = ctc.[ContactType_ID] WHERE ct.[TypeName] = @p2))"), _
                NullIfEmpty(Name), NullIfEmpty(Company), NullIfEmpty(ContactType))
            If Not String.IsNullOrEmpty(JobTitle) Then
                For Each Row As ContactsAccess.ContactsRow In Table.Select()
                    If Row.IsJobTitleNull OrElse Not Row.JobTitle.Contains(JobTitle) Then Table.RemoveContactsRow(Row)
                Next
                Table.AcceptChanges()
            End If
            ' The directory's Types column (ContactSelector colContactTypes) lists each contact's
            ' type names; it is read only, and Update writes the table's own columns alone.
            If Not Table.Columns.Contains("ContactTypes") Then Table.Columns.Add("ContactTypes", GetType(String))
            Dim Links As New DataTable
            Fill(Links, "SELECT ctc.[Contact_ID], ct.[TypeName] FROM [ContactsToContactTypes] ctc INNER JOIN [ContactTypes] ct ON ct.[ID] = ctc.[ContactType_ID] ORDER BY ct.[Sort], ct.[TypeName]")
            For Each Row As ContactsAccess.ContactsRow In Table.Rows
                Row("ContactTypes") = String.Join(", ", Links.Select("Contact_ID = " & Row.ID).Select(Function(L) CStr(L("TypeName"))).ToArray())
            Next
            Table.AcceptChanges()
            Return Table
        End Function

        ''' <summary>The ID of the contact with this name and company, or Nothing.</summary>
        Public Function FindByLogicalKey(ByVal Name As String, ByVal Company As String) As Integer?
            Dim ID As Object = Scalar("SELECT [ID] FROM [Contacts] WHERE ISNULL([Name], '') = ISNULL(@p0, '') AND ISNULL([Company], '') = ISNULL(@p1, '')", Name, Company)
            If ID Is Nothing OrElse IsDBNull(ID) Then Return Nothing
            Return CInt(ID)
        End Function

        Private Shared Function NullIfEmpty(ByVal Value As String) As String
            If String.IsNullOrEmpty(Value) Then Return Nothing
            Return Value
        End Function
    End Class

    Public Class ContactTypesTableAdapter
        Inherits TableAdapterBase(Of ContactsAccess.ContactTypesDataTable)
        Public Sub New()
            MyBase.New("ContactTypes")
        End Sub
        Public Function GetDataByContact(ByVal Contact_ID As Integer) As ContactsAccess.ContactTypesDataTable
            Return Fill(SelectSQL("[ID] IN (SELECT [ContactType_ID] FROM [ContactsToContactTypes] WHERE [Contact_ID] = @p0)"), Contact_ID)
        End Function
    End Class

    Public Class ContactSubtypesTableAdapter
        Inherits TableAdapterBase(Of ContactsAccess.ContactSubtypesDataTable)
        Public Sub New()
            MyBase.New("ContactSubtypes", "Parent_ID, Child_ID")
        End Sub
    End Class

    Public Class ContactsToContactTypesTableAdapter
        Inherits TableAdapterBase(Of ContactsAccess.ContactsToContactTypesDataTable)
        Public Sub New()
            MyBase.New("ContactsToContactTypes", "Contact_ID, ContactType_ID")
        End Sub
        Public Function Insert(ByVal Contact_ID As Integer, ByVal ContactType_ID As Integer) As Integer
            Return Execute("INSERT INTO [ContactsToContactTypes] ([Contact_ID], [ContactType_ID]) VALUES (@p0, @p1)", Contact_ID, ContactType_ID)
        End Function
        Public Function DeleteForContact(ByVal Contact_ID As Integer) As Integer
            Return Execute("DELETE FROM [ContactsToContactTypes] WHERE [Contact_ID] = @p0", Contact_ID)
        End Function
    End Class
End Namespace

Namespace DAL.LookupAccessTableAdapters
    Public Class LookupTypesTableAdapter
        Inherits TableAdapterBase(Of LookupAccess.LookupTypesDataTable)
        Public Sub New()
            MyBase.New("LookupTypes", "Key")
        End Sub
    End Class

    Public Class LookupValuesTableAdapter
        Inherits TableAdapterBase(Of LookupAccess.LookupValuesDataTable)
        Public Sub New()
            MyBase.New("LookupValues")
        End Sub
        Public Function GetDataByType(ByVal LookupType_Key As String) As LookupAccess.LookupValuesDataTable
            Return Fill(SelectSQL("[LookupType_Key] = @p0"), LookupType_Key)
        End Function
    End Class
End Namespace

Namespace DAL.AppSettingsAccessTableAdapters
    ''' <summary>Name/Value settings, each within a Scope.</summary>
    Public Class ApplicationSettingsTableAdapter
        Inherits TableAdapterBase(Of AppSettingsAccess.ApplicationSettingsDataTable)
        Public Sub New()
            MyBase.New("ApplicationSettings", "Name, Scope")
        End Sub
        Public Overloads Function GetData(ByVal Scope As Integer) As AppSettingsAccess.ApplicationSettingsDataTable
            Return Fill(SelectSQL("[Scope] = @p0"), Scope)
        End Function
        Public Function GetApplicationSetting(ByVal Name As String, ByVal Scope As Integer) As Object
            Return Scalar("SELECT [Value] FROM [ApplicationSettings] WHERE [Name] = @p0 AND [Scope] = @p1", Name, Scope)
        End Function
        Public Function SettingExists(ByVal Name As String, ByVal Scope As Integer) As Object
            Return Scalar("SELECT COUNT(*) FROM [ApplicationSettings] WHERE [Name] = @p0 AND [Scope] = @p1", Name, Scope)
        End Function
        Public Overloads Function Update(ByVal Name As String, ByVal Value As String, ByVal Scope As Integer) As Integer
            Return Execute("UPDATE [ApplicationSettings] SET [Value] = @p1 WHERE [Name] = @p0 AND [Scope] = @p2", Name, Value, Scope)
        End Function
        Public Function Insert(ByVal Name As String, ByVal Value As String, ByVal Scope As Integer) As Integer
            Return Execute("INSERT INTO [ApplicationSettings] ([Name], [Value], [Scope]) VALUES (@p0, @p1, @p2)", Name, Value, Scope)
        End Function
    End Class
End Namespace

Namespace DAL.DefaultApplicationTextAccessTableAdapters
    ''' <summary>Named texts (Content) of the application.</summary>
    Public Class ApplicationTextTableAdapter
        Inherits TableAdapterBase(Of DefaultApplicationTextAccess.ApplicationTextDataTable)
        Public Sub New()
            MyBase.New("ApplicationText", "Name")
        End Sub
        Public Function GetApplicationTextContent(ByVal Name As String) As Object
            Return Scalar("SELECT [Content] FROM [ApplicationText] WHERE [Name] = @p0", Name)
        End Function
        Public Function ApplicationTextExists(ByVal Name As String) As Object
            Return Scalar("SELECT COUNT(*) FROM [ApplicationText] WHERE [Name] = @p0", Name)
        End Function
        Public Overloads Function Update(ByVal Content As String, ByVal VirtualColumnsXML As String, ByVal Original_Name As String) As Integer
            Return Execute("UPDATE [ApplicationText] SET [Content] = @p0, [VirtualColumnsXML] = @p1 WHERE [Name] = @p2", Content, VirtualColumnsXML, Original_Name)
        End Function
        Public Function Insert(ByVal Name As String, ByVal Content As String, ByVal VirtualColumnsXML As String) As Integer
            Return Execute("INSERT INTO [ApplicationText] ([Name], [Content], [VirtualColumnsXML]) VALUES (@p0, @p1, @p2)", Name, Content, VirtualColumnsXML)
        End Function
    End Class
End Namespace

Namespace DAL.InspectionAccessTableAdapters
    Public Class InspectionGeneralCommentsTableAdapter
        Inherits TableAdapterBase(Of InspectionAccess.InspectionGeneralCommentsDataTable)
        Public Sub New()
            MyBase.New("InspectionGeneralComments")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As Enums.IDTypeEnum) As InspectionAccess.InspectionGeneralCommentsDataTable
            ' An inspection's first load takes its library's general comments.
            If IDType = Enums.IDTypeEnum.Parent AndAlso ID.HasValue Then Execute("EXEC [spInspectionGeneralComments_LoadFromLibrary] @Parent_ID = @p0", ID)
            Return GetChildData("Parent_ID", ID, IDType)
        End Function
    End Class

    Public Class InspectionContactsTableAdapter
        Inherits TableAdapterBase(Of InspectionAccess.InspectionContactsDataTable)
        Public Sub New()
            MyBase.New("InspectionContacts")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As Enums.IDTypeEnum) As InspectionAccess.InspectionContactsDataTable
            Return GetChildData("Inspection_ID", ID, IDType)
        End Function
        ''' <summary>The inspection's contacts of type Client.</summary>
        Public Function GetClient(ByVal Inspection_ID As Integer) As InspectionAccess.InspectionContactsDataTable
            Return Fill(SelectSQL("[Inspection_ID] = @p0 AND [ContactType] = 'Client'"), Inspection_ID)
        End Function
        ''' <summary>The inspection's contacts marked as the client's representative.</summary>
        Public Function GetClientRepresentative(ByVal Inspection_ID As Integer) As InspectionAccess.InspectionContactsDataTable
            Return Fill(SelectSQL("[Inspection_ID] = @p0 AND [IsClientRepresentative] = 1"), Inspection_ID)
        End Function
    End Class

    Public Class InspectionDocumentsTableAdapter
        Inherits TableAdapterBase(Of InspectionAccess.InspectionDocumentsDataTable)
        Public Sub New()
            MyBase.New("InspectionDocuments")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As Enums.IDTypeEnum, ByVal DocumentType As Enums.DocumentType) As InspectionAccess.InspectionDocumentsDataTable
            ' An inspection's first load takes its library's documents.
            If IDType = Enums.IDTypeEnum.Parent AndAlso ID.HasValue Then Execute("EXEC [spInspectionDocuments_LoadFromLibrary] @Parent_ID = @p0", ID)
            Return GetChildData("Parent_ID", ID, IDType, "[DocumentType_ID] = @p1", CInt(DocumentType))
        End Function
    End Class
End Namespace

Namespace DAL.LibraryAccessTableAdapters
    Public Class LibraryGeneralCommentsTableAdapter
        Inherits TableAdapterBase(Of LibraryAccess.LibraryGeneralCommentsDataTable)
        Public Sub New()
            MyBase.New("LibraryGeneralComments")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As Enums.IDTypeEnum) As LibraryAccess.LibraryGeneralCommentsDataTable
            Return GetChildData("Parent_ID", ID, IDType)
        End Function
    End Class

    Public Class LibraryDocumentsTableAdapter
        Inherits TableAdapterBase(Of LibraryAccess.LibraryDocumentsDataTable)
        Public Sub New()
            MyBase.New("LibraryDocuments")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As Enums.IDTypeEnum, ByVal DocumentType As Enums.DocumentType) As LibraryAccess.LibraryDocumentsDataTable
            Return GetChildData("Parent_ID", ID, IDType, "[DocumentType_ID] = @p1", CInt(DocumentType))
        End Function
        ''' <summary>Adds a document and returns its new ID in ID.</summary>
        Public Function Insert(ByRef ID As Integer, ByVal Parent_ID As Integer, ByVal DocumentType_ID As Integer, ByVal ContentType_ID As Integer, ByVal Name As String, ByVal Content As String, ByVal Sort As Integer, ByVal VirtualColumnsXML As String) As Integer
            Dim NewID As Object = Scalar("INSERT INTO [LibraryDocuments] ([Parent_ID], [DocumentType_ID], [ContentType_ID], [Name], [Content], [Sort], [VirtualColumnsXML]) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6);" & vbCrLf & "SELECT CAST(SCOPE_IDENTITY() AS int)", _
                Parent_ID, DocumentType_ID, ContentType_ID, Name, Content, Sort, VirtualColumnsXML)
            ID = CInt(NewID)
            Return 1
        End Function
    End Class
End Namespace
