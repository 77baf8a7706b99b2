' Models a library as a data-row item backed by a folder. Its scope, executive summary and
' conclusion are kept as .rtf files in that folder and cached in fields, while the ReadOnly flag
' and the name live in the row. LibrariesCollection adds libraries and creates each one's folder.
' It then either lays out the Forms, Contracts and Items subfolders or copies another library's
' folder in. Items are fetched by key through ItemWorker, so a Library's cached texts reflect the
' files as they stood when that object was built.
Imports DorraNex.Common.Enums
Imports BriroZo.IO
Namespace Objects
    Public Class Library
        Inherits IVNoteBasedItem

        ''' <summary>
        ''' Each text has a file/field pair: the FileInfo locates the .rtf in Directory, and the
        ''' string caches its contents. The string stays Nothing when the file was absent at
        ''' construction.
        ''' </summary>
        Protected m_ScopeFile As IO.FileInfo
        Protected m_Scope As String
        Protected m_ExecutiveSummaryFile As IO.FileInfo
        Protected m_ExecutiveSummary As String
        Protected m_ConclusionFile As IO.FileInfo
        Protected m_Conclusion As String

        ''' <summary>
        ''' Reads each .rtf only when FileInfo.Exists is True, so a fresh library gets Nothing texts
        ''' instead of a read failure. Each FileInfo is kept even for a missing file, because the
        ''' setters write through it later.
        ''' </summary>
        Friend Sub New(ByVal ContainingCollection As LibrariesCollection, ByVal Key As String)
            MyBase.New(ContainingCollection, Key)
            _SupportedDeleteMode = SupportedDeleteMode.SingleAndDetail
            m_ScopeFile = GetFileInDir(Directory, "Scope.rtf", False)
            If m_ScopeFile.Exists Then m_Scope = ReadTextFileContents(m_ScopeFile)
            m_ExecutiveSummaryFile = GetFileInDir(Directory, "ExecutiveSummary.rtf", False)
            If m_ExecutiveSummaryFile.Exists Then m_ExecutiveSummary = ReadTextFileContents(m_ExecutiveSummaryFile)
            m_ConclusionFile = GetFileInDir(Directory, "Conclusion.rtf", False)
            If m_ConclusionFile.Exists Then m_Conclusion = ReadTextFileContents(m_ConclusionFile)
        End Sub
        Public Overloads Function ContainingCollection() As LibrariesCollection
            Return MyBase.ContainingCollection
        End Function
        Public Property [ReadOnly]() As Boolean
            Get
                Return CBool(DataRow("ReadOnly"))
            End Get
            Set(ByVal value As Boolean)
                DataRow("ReadOnly") = value
                Me.Save(False)
            End Set
        End Property
        Public Overrides Property Name() As String
            Get
                Return MyBase.Name
            End Get
            Set(ByVal value As String)
                ' The flag is checked before MyBase.Name runs; when it is True,
                ' ThrowReadOnlyException is called first. The three text setters make no such
                ' check.
                If [ReadOnly] = True Then Me.ThrowReadOnlyException()
                MyBase.Name = value
            End Set
        End Property
        ''' <summary>
        ''' A Static local in an instance property is kept per Library and initialized on the first
        ''' get, so later calls return the same DivisionsCollection. Forms and Contracts follow the
        ''' same pattern.
        ''' </summary>
        Public ReadOnly Property Divisions() As DivisionsCollection
            Get
                Static DivisionsInstance As DivisionsCollection = New DivisionsCollection(Me)
                Return DivisionsInstance
            End Get
        End Property
        Public ReadOnly Property Forms() As UserFormsCollection
            Get
                Static FormsInstance As UserFormsCollection = New UserFormsCollection(Me)
                Return FormsInstance
            End Get
        End Property
        Public ReadOnly Property Contracts() As ContractsCollection
            Get
                Static ContractsInstance As ContractsCollection = New ContractsCollection(Me)
                Return ContractsInstance
            End Get
        End Property
        ''' <summary>
        ''' Updates the cached field, then writes the whole string through the constructor's
        ''' FileInfo, keeping field and file in step; the data row is untouched. ExecutiveSummary
        ''' and Conclusion work the same way.
        ''' </summary>
        Public Property Scope() As String
            Get
                Return m_Scope
            End Get
            Set(ByVal value As String)
                m_Scope = value
                WriteTextFileContents(m_ScopeFile, m_Scope)
            End Set
        End Property
        Public Property ExecutiveSummary() As String
            Get
                Return m_ExecutiveSummary
            End Get
            Set(ByVal value As String)
                m_ExecutiveSummary = value
                WriteTextFileContents(m_ExecutiveSummaryFile, m_ExecutiveSummary)
            End Set
        End Property
        Public Property Conclusion() As String
            Get
                Return m_Conclusion
            End Get
            Set(ByVal value As String)
                m_Conclusion = value
                WriteTextFileContents(m_ConclusionFile, m_Conclusion)
            End Set
        End Property

        ''' <summary>
        ''' The Forms and Items names reappear in the collections' LibraryOrderFile paths, and
        ''' "Forms" is the folder UserFormsCollection passes to its base.
        ''' </summary>
        Public Overrides Sub Initialize()

            EnsurePathExists(Me.Directory.FullName & "\Forms")
            EnsurePathExists(Me.Directory.FullName & "\Contracts")
            EnsurePathExists(Me.Directory.FullName & "\Items")

        End Sub
        Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
            Get
                Return Enums.HeirarchyLevel.Library
            End Get
        End Property

    End Class
    Public Class LibrariesCollection
        Inherits IVBaseItemsCollection
        Friend Sub New(ByVal CollectionDir As IO.DirectoryInfo)
            MyBase.New(CollectionDir, New DataSets.LibrariesDataSet)
            _SupportedAddMode = SupportedAddMode.MultipleNames
        End Sub

        Public Overrides Function IVTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return SharedTypeName(Format)
        End Function
        ''' <summary>
        ''' Choose picks the Format's position among singular, plural, possessive and a fourth form.
        ''' It returns Nothing if TypeNamePosition gives a value outside 1 to 4.
        ''' </summary>
        Public Overloads Shared Function SharedTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return Choose(TypeNamePosition(Format), "Library", "Libraries", "Library's", "Libraries")
        End Function

        ''' <summary>
        ''' The key comes from MyBase.Add, and the child folder is created before Item builds the
        ''' Library. Example: adding "East" without LibraryToCopy returns a Library with Nothing
        ''' texts and its three subfolders created.
        ''' </summary>
        Public Overloads Function Add(ByVal LibraryName As String, Optional ByVal Position As Integer = -1, Optional ByVal LibraryToCopy As Library = Nothing) As Library
            Dim CurrLibKey As String
            Dim CurrLibDir As System.IO.DirectoryInfo
            CurrLibKey = MyBase.Add(LibraryName, Position)
            CurrLibDir = GetChildItemDir(CurrLibKey)
            EnsurePathExists(CurrLibDir)
            Dim NewLibItem As Library = Item(CurrLibKey)
            If LibraryToCopy Is Nothing Then
                NewLibItem.Initialize()
            Else
                ' Library reads its texts only in its constructor, so the copy is built again once
                ' its folder is filled, and shows the copied Scope, ExecutiveSummary and Conclusion.
                CopyFolder(LibraryToCopy.Directory.FullName, CurrLibDir.FullName, True, True, Nothing, Nothing)
                ' Dropping the weak reference makes the next Item call miss in ItemWorker and
                ' construct a new Library for this key.
                ItemWeakRefs.RemoveReference(CurrLibKey)
                NewLibItem = Item(CurrLibKey)
            End If
            Return NewLibItem
        End Function
        Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Objects.Library
            Get
                Return MyBase.Item(Index)
            End Get
        End Property
        Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Objects.Library
            Get
                Return ItemWorker(Key)
            End Get
        End Property

        ''' <summary>
        ''' Returns the live instance ItemWeakRefs holds for Key, so callers share one object.
        ''' Otherwise it builds a new Library, which reads the text files at that moment.
        ''' </summary>
        Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
            Dim CurrLibrary As Library
            CurrLibrary = ItemWeakRefs.GetExistingReference(Key)
            If CurrLibrary Is Nothing Then CurrLibrary = New Library(Me, Key)
            Return CurrLibrary
        End Function
    End Class

End Namespace
