' Holds the inspections stored under one collection directory, with their rows in an
' InspectionsDataSet managed by IVBaseItemsCollection. Add builds and inserts a row with a fresh
' key, then gets the Inspection for that key, initialises it and copies forms, contracts and text
' sections from its library. Item by key goes through ItemWorker, which reuses an Inspection still
' alive in the weak-reference cache or creates one. The typed DataTable and DataSet properties
' cast the base values to the data set passed in the constructor.
Option Compare Text

Imports BriroZo.IO
Imports DorraNex.Common
Imports DorraNex.Common.Enums
Imports DorraNex.Common.Objects
Imports DorraNex.Commercial.DataSets
Imports DorraNex.Common.Utilities
Imports IO = System.IO

Namespace Objects

    Public Class InspectionsCollection
        Inherits IVBaseItemsCollection

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Declarations and Setup "

        ''' <summary>
        ''' Friend, so only this assembly creates the collection. The add mode lets the base insert
        ''' at a given position as well as at the end, which Add's Position argument relies on.
        ''' </summary>
        Friend Sub New(ByVal CollectionDir As IO.DirectoryInfo)
            MyBase.New(CollectionDir, New InspectionsDataSet)
            _SupportedAddMode = SupportedAddMode.EndAndAtPosition
        End Sub

#End Region
        '//end declarations and setup ---------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Properties "

        ''' <summary>
        ''' The casts here and in DataSet hold because the constructor always hands the base an
        ''' InspectionsDataSet.
        ''' </summary>
        Public Shadows ReadOnly Property DataTable() As InspectionsDataSet.itemsDataTable
            Get
                Return CType(MyBase.DataTable, InspectionsDataSet.itemsDataTable)
            End Get
        End Property

        Public Shadows ReadOnly Property DataSet() As InspectionsDataSet
            Get
                Return CType(MyBase.DataSet, InspectionsDataSet)
            End Get
        End Property

#End Region
        '//End Properties ---------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Methods "

        Public Overrides Function IVTypeName( _
                            Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural _
                            ) As String
            Return SharedTypeName(Format)
        End Function

        ''' <summary>
        ''' Choose is 1-based: TypeNamePosition maps Format to an index into the four strings, so
        ''' index 2 yields Inspections. Shared so the name is available without an instance;
        ''' IVTypeName forwards to it.
        ''' </summary>
        Public Shared Function SharedTypeName( _
                    Optional ByVal Format As IVTypeNameFormatEnum = IVTypeNameFormatEnum.Plural _
                    ) As String
            Return CStr(Choose(TypeNamePosition(Format), _
                        "Inspection", _
                        "Inspections", _
                        "Inspection's", _
                        "Inspections"))
        End Function

        ''' <summary>
        ''' The row gets the next free key, the name, the library name and the current time as
        ''' last_accessed, then is added at Position. The Inspection is fetched by key only after
        ''' the row exists. If Library resolves, forms and contracts are copied from it along with
        ''' Scope, ExecutiveSummary and Conclusion; otherwise the inspection keeps what Initialize
        ''' gives it.
        ''' </summary>
        Overloads Function Add(ByVal InspectionName As String, _
                                ByVal LibraryName As String, _
                                Optional ByVal Position As Integer = -1) As Inspection

            Dim NewKey As String = GetNextAvailKey()
            Dim NewDataRow As DataRow = DataTable.NewRow
            Dim NewDir As IO.DirectoryInfo
            Dim NewInspection As Inspection

            '//set the values
            NewDataRow.Item("Key") = NewKey
            NewDataRow.Item("Name") = InspectionName
            NewDataRow.Item("Library_Name") = LibraryName
            NewDataRow.Item("last_accessed") = Now

            '//add the datarow
            AddDataRow(NewDataRow, Position)

            '//create the new Inspection object
            NewInspection = Me.Item(NewKey)
            NewDir = GetChildItemDir(NewKey)

            '   //initialize the contents with the library name provided
            NewInspection.Initialize()
            With NewInspection
                If Not .Library Is Nothing Then
                    .Forms.CopyFromLibrary(.Library)
                    .Contracts.CopyFromLibrary(.Library)
                    .Scope = .Library.Scope
                    .ExecutiveSummary = .Library.ExecutiveSummary
                    .Conclusion = .Library.Conclusion
                End If
            End With

            '//return
            Return NewInspection

        End Function

#End Region
        '//End Methods ------------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Item overloads "

        <DebuggerHidden()> _
        Default Public Shadows ReadOnly Property Item(ByVal Index As Integer) As Inspection
            Get
                ' Index lookups go through the base indexer and are cast to Inspection.
                Return CType(MyBase.Item(Index), Inspection)
            End Get
        End Property


        <DebuggerHidden()> _
        Default Public Shadows ReadOnly Property Item(ByVal Key As String) As Inspection
            Get
                Return CType(ItemWorker(Key), Inspection)
            End Get
        End Property

        <DebuggerHidden()> _
        Protected Overrides Function ItemWorker(ByVal Key As String) As IVBaseItem

            ' A live Inspection for the key is reused, so repeated lookups share one object while
            ' it is referenced; otherwise a new Inspection is built for this collection and key.
            Dim RV As Inspection = CType(ItemWeakRefs.GetExistingReference(Key), Inspection)
            If RV Is Nothing Then RV = New Inspection(Me, Key)
            Return RV

        End Function

#End Region

    End Class

End Namespace
