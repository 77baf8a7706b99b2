' Maps a division's sections to rows of a section data set and to Section objects. Each Section
' owns a lazily created categories collection and reaches its Division through ParentWorker.
' Lookups by key go through ItemWorker, which reuses a live weakly referenced instance or builds a
' new one.
Imports DorraNex.Common.Enums
Imports BriroZo.IO
Namespace Objects
    Public Class SectionsCollection
        Inherits IVBaseItemsCollection
        ''' <summary>
        ''' Unlike the library, narrative, unit and form collections here, this constructor does not
        ''' set _SupportedAddMode.
        ''' </summary>
        Friend Sub New(ByVal ParentItem As Division)
            MyBase.New(ParentItem, New DataSets.SectionsDataSet, Nothing)
        End Sub
        Public Overrides Function IVTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return SharedTypeName(Format)
        End Function
        Public Overloads Shared Function SharedTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return Choose(TypeNamePosition(Format), "Section", "Sections", "Section's", "Sections")
        End Function

        ''' <summary>
        ''' MyBase.Add returns the new row's key, and Item then builds or reuses the Section for it.
        ''' </summary>
        Public Overloads Function Add(ByVal SectionName As String, Optional ByVal Position As Integer = -1) As Section
            Dim CurrItemKey As String
            CurrItemKey = MyBase.Add(SectionName, Position)
            Return Item(CurrItemKey)
        End Function
        Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Objects.Section
            Get
                Return MyBase.Item(Index)
            End Get
        End Property
        Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Objects.Section
            Get
                Return ItemWorker(Key)
            End Get
        End Property
        Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
            Dim CurrItem As Section
            CurrItem = ItemWeakRefs.GetExistingReference(Key)
            If CurrItem Is Nothing Then CurrItem = New Section(Me, Key)
            Return CurrItem
        End Function

        ''' <summary>
        ''' Uses a path tail of 2 under Items, fewer than the 5 that narratives use.
        ''' </summary>
        Protected Overrides ReadOnly Property LibraryOrderFile() As String
            Get
                Return "\Items" & GetPathTail(DataFile.FullName, 2)
            End Get
        End Property
    End Class
    Public Class Section
        Inherits IVBaseItem

        Friend Sub New(ByVal ContainingCollection As SectionsCollection, ByVal Key As String)
            MyBase.New(ContainingCollection, Key)
        End Sub

        Public Shadows Function ContainingCollection() As SectionsCollection
            Return MyBase.ContainingCollection
        End Function

        ''' <summary>
        ''' Static local, so each Section creates its CategoriesCollection once, on first access,
        ''' and returns that same one afterward.
        ''' </summary>
        Public ReadOnly Property Categories() As CategoriesCollection
            Get
                Static CategoriesInstance As CategoriesCollection = New CategoriesCollection(Me)
                Return CategoriesInstance
            End Get
        End Property
        ''' <summary>
        ''' Division and Parent return the same ParentWorker result, typed as Division.
        ''' </summary>
        Public ReadOnly Property Division() As Objects.Division
            Get
                Return ParentWorker()
            End Get
        End Property
        Public ReadOnly Property Parent() As Objects.Division
            Get
                Return ParentWorker()
            End Get
        End Property

        Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
            Get
                Return Enums.HeirarchyLevel.Section
            End Get
        End Property
    End Class
End Namespace
