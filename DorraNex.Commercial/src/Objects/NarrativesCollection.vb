' Keeps a component's narratives as data-table rows holding a summary, type, full text, cost per
' unit and units, each wrapped in a Narrative fetched by key through ItemWorker. The summary
' doubles as the name: Name, FindIndexByName and CopyItem all use the Summary column. Every setter
' writes the row and saves at once. In an active-template chain, a save also marks the narrative
' selected.
Imports DorraNex.Common.Enums
Imports BriroZo.IO
Namespace Objects
    Public Class NarrativesCollection
        Inherits IVBaseItemsCollection
        Friend Sub New(ByVal ParentItem As Component)
            MyBase.New(ParentItem, New DataSets.NarrativesDataSet, Nothing)
            _SupportedAddMode = SupportedAddMode.MultipleNames
        End Sub
        Public Overrides Function IVTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return SharedTypeName(Format)
        End Function
        Public Overloads Shared Function SharedTypeName(Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural) As String
            Return Choose(TypeNamePosition(Format), "Narrative", "Narratives", "Narrative's", "Narratives")
        End Function

        ''' <summary>
        ''' Short form: the summary also becomes the full text, the type is empty, and cost and
        ''' units are 0. Example: Add("Roof leak") stores "Roof leak" in both summary and full_text.
        ''' </summary>
        Public Overloads Function Add(ByVal Summary As String, Optional ByVal Position As Integer = -1) As Narrative
            Dim CurrItemKey As String
            CurrItemKey = Me.Add(Summary, String.Empty, Summary, 0, 0, Position).Key
            Return Item(CurrItemKey)
        End Function
        ''' <summary>
        ''' Builds the row directly instead of through MyBase.Add: the key comes from
        ''' GetNextAvailKey, and AddDataRow inserts at Position. Cost and units of 0 are stored as 0
        ''' here, whereas the property setters store 0 as DBNull; both read back as 0.
        ''' </summary>
        Public Overloads Function Add(ByVal Summary As String, ByVal NarrativeType As String, ByVal FullText As String, ByVal CostPerUnit As Single, ByVal Units As Single, Optional ByVal Position As Integer = -1) As Narrative
            Dim CurrItemKey As String = GetNextAvailKey()
            Dim dr As DataRow
            dr = DataTable.NewRow
            dr("Key") = CurrItemKey
            dr("Summary") = Summary
            dr("narrative_type") = NarrativeType
            dr("full_text") = FullText
            dr("cost_per_unit") = CostPerUnit
            dr("Units") = Units
            ' A narrative created in an active-template chain starts selected; in any other chain
            ' it starts unselected.
            dr("Selected") = _ChainType = ChainTypeEnum.ActiveTemplate
            AddDataRow(dr, Position)
            Return Item(CurrItemKey)
        End Function
        Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Objects.Narrative
            Get
                Return MyBase.Item(Index)
            End Get
        End Property
        Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Objects.Narrative
            Get
                Return ItemWorker(Key)
            End Get
        End Property
        ''' <summary>
        ''' Reuses the live Narrative for Key when ItemWeakRefs still holds one; otherwise it wraps
        ''' the row in a new Narrative.
        ''' </summary>
        Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem
            Dim CurrItem As Narrative
            CurrItem = ItemWeakRefs.GetExistingReference(Key)
            If CurrItem Is Nothing Then CurrItem = New Narrative(Me, Key)
            Return CurrItem
        End Function
        Public Overrides Function FindIndexByName(ByVal Summary As String) As Integer
            Return BriroZo.Utils.Data.FindRowIndexByField(DataTable, "Summary", Summary)
        End Function
        ''' <summary>
        ''' The path under Items is built from a tail of the data file path. GetPathTail gets 5
        ''' here, 2 for sections and 1 for forms.
        ''' </summary>
        Protected Overrides ReadOnly Property LibraryOrderFile() As String
            Get
                Return "\Items" & GetPathTail(DataFile.FullName, 5)
            End Get
        End Property
        Public Overloads Function CopyItem(ByVal ItemToCopy As IVBaseItem, Optional ByVal NewItemName As String = Nothing) As Common.Objects.IVBaseItem
            Return MyBase.CopyItem(ItemToCopy, NewItemName, "Summary")
        End Function
    End Class
    Public Class Narrative
        Inherits IVBaseItem

        Friend Sub New(ByVal ContainingCollection As NarrativesCollection, ByVal Key As String)
            MyBase.New(ContainingCollection, Key)
            _SupportedEditMode = SupportedEditMode.Single
            _SupportedRenameMode = SupportedRenameMode.Simple
        End Sub
        Public Overloads Function ContainingCollection() As NarrativesCollection
            Return MyBase.ContainingCollection
        End Function
        Public ReadOnly Property Component() As Objects.Component
            Get
                Return ParentWorker()
            End Get
        End Property
        Public ReadOnly Property Parent() As Objects.Component
            Get
                Return ParentWorker()
            End Get
        End Property
        ''' <summary>
        ''' DataColumnCollection name lookup falls back to ignoring case, so "Narrative_Type" here
        ''' and "narrative_type" in Add reach the same column.
        ''' </summary>
        Public Property NarrativeType() As String
            Get
                Return DataRow("Narrative_Type")
            End Get
            Set(ByVal value As String)
                DataRow("Narrative_Type") = value
                Me.Save(False)
            End Set
        End Property
        Public Property FullText() As String
            Get
                Return DataRow("full_text")
            End Get
            Set(ByVal value As String)
                DataRow("full_text") = value
                Me.Save(False)
            End Set
        End Property
        Public Overloads Property Selected() As Boolean
            Get
                Return DataRow("selected")
            End Get
            Set(ByVal value As Boolean)
                DataRow("selected") = value
                ' Uses MyBase.Save, not Me.Save. The Save override below sets Selected in an
                ' active-template chain, so going through it here would recurse without end.
                MyBase.Save(False)
            End Set
        End Property
        Public Property Summary() As String
            Get
                Return DataRow("summary")
            End Get
            Set(ByVal value As String)
                DataRow("summary") = value
                Me.Save(False)
            End Set
        End Property
        ''' <summary>
        ''' Name is an alias of Summary, so a rename writes the summary column and saves.
        ''' </summary>
        Public Overrides Property Name() As String
            Get
                Return Summary
            End Get
            Set(ByVal value As String)
                Summary = value
            End Set
        End Property
        ''' <summary>
        ''' A 0 is stored as DBNull. Reading DBNull back fails the Single conversion, and the Catch
        ''' returns 0. Example: Units = 0 puts DBNull in the row, and the getter then returns 0.
        ''' </summary>
        Public Property Units() As Single
            Get
                Try
                    Return DataRow("units")
                Catch
                    Return 0
                End Try
            End Get
            Set(ByVal value As Single)
                DataRow("units") = IIf(value = 0, DBNull.Value, value)
                Me.Save(False)
            End Set
        End Property
        Public Property CostPerUnit() As Single
            Get
                Try
                    Return DataRow("cost_per_unit")
                Catch
                    Return 0
                End Try
            End Get
            Set(ByVal value As Single)
                DataRow("cost_per_unit") = IIf(value = 0, DBNull.Value, value)
                Me.Save(False)
            End Set
        End Property
        Public ReadOnly Property AnnotatedPictures() As AnnotatedPicturesCollection
            Get
                Static AnnotatedPicturesInstance As AnnotatedPicturesCollection = New AnnotatedPicturesCollection(Me)
                Return AnnotatedPicturesInstance
            End Get
        End Property

        Public Overrides ReadOnly Property HeirarchyLevel() As System.Enum
            Get
                Return Enums.HeirarchyLevel.Narrative
            End Get
        End Property
        ''' <summary>
        ''' In an active-template chain, Selected is forced True first. That setter already saves
        ''' with Force False, so the row is saved twice, the second time with the caller's Force.
        ''' </summary>
        Public Overrides Sub Save(Optional ByVal Force As Boolean = True)
            If ChainType = ChainTypeEnum.ActiveTemplate Then Selected = True
            MyBase.Save(Force)
        End Sub
    End Class
End Namespace
