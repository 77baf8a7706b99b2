Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports DorraNex.Common.DAL
Imports DorraNex.Common.Enums
Imports DorraNex.Residential.DAL.Enums

' The TableAdapters of the Residential data sets (InspectionAccess, LibraryAccess). Reading and saving
' rows is Common's TableAdapterBase; the queries and commands the callers use are here, moving and
' copying items through the stored procedures of Schema/IVR5.sql (sp<Table>_Move, sp<Table>_Copy).

''' <summary>
''' A TableAdapter of the Residential database with typed stored procedure calls and inserts that
''' return the new identity.
''' </summary>
Public MustInherit Class ResidentialTableAdapterBase(Of TTable As {DataTable, New})
    Inherits TableAdapterBase(Of TTable)

    Protected Sub New(ByVal TableName As String)
        MyBase.New(TableName)
    End Sub

    ''' <summary>The connection comes from this assembly's own setting.</summary>
    Protected Overrides Function NewConnection() As SqlConnection
        Return New SqlConnection(My.Settings.MainConnectionString)
    End Function

    Protected Shared Function P(ByVal Name As String, ByVal Value As Object) As SqlParameter
        Return New SqlParameter(Name, If(Value Is Nothing, CObj(DBNull.Value), Value))
    End Function

    Protected Function RunProcedure(ByVal Name As String, ByVal ParamArray Parameters() As SqlParameter) As Integer
        Using Conn As SqlConnection = NewConnection(), Cmd As New SqlCommand(Name, Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.AddRange(Parameters)
            Conn.Open()
            Return Cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Inserts one row from column/value pairs and returns its new ID. A Sort of Nothing places the row
    ''' after the last of its siblings (same ParentColumn value; Nothing for a root table).
    ''' </summary>
    Protected Function InsertItem(ByVal ParentColumn As String, ByVal ParamArray ColumnsAndValues() As Object) As Integer
        Dim Schema As New TTable
        Using Conn As SqlConnection = NewConnection(), Cmd As New SqlCommand()
            Dim Cols As New List(Of String), Values As New List(Of String)
            For i As Integer = 0 To ColumnsAndValues.Length - 1 Step 2
                Dim Col As String = CStr(ColumnsAndValues(i))
                Dim Value As Object = ColumnsAndValues(i + 1)
                Cols.Add("[" & Col & "]")
                If Col = "Sort" AndAlso ParentColumn IsNot Nothing Then
                    Values.Add(String.Format("ISNULL(@Sort, (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [{0}] WHERE [{1}] = @{1}))", TableName, ParentColumn))
                Else
                    Values.Add("@" & Col)
                End If
                Dim Param As New SqlParameter("@" & Col, SqlTypeOf(Schema.Columns(Col).DataType))
                Param.Value = If(Value Is Nothing, CObj(DBNull.Value), Value)
                Cmd.Parameters.Add(Param)
            Next
            Cmd.CommandText = String.Format("INSERT INTO [{0}] ({1}) VALUES ({2});" & vbCrLf & "SELECT CAST(SCOPE_IDENTITY() AS int)", _
                TableName, String.Join(", ", Cols.ToArray()), String.Join(", ", Values.ToArray()))
            Cmd.Connection = Conn
            Conn.Open()
            Return CInt(Cmd.ExecuteScalar())
        End Using
    End Function

    Private Shared Function SqlTypeOf(ByVal T As Type) As SqlDbType
        Select Case True
            Case T Is GetType(Byte()) : Return SqlDbType.VarBinary
            Case T Is GetType(Integer) : Return SqlDbType.Int
            Case T Is GetType(Boolean) : Return SqlDbType.Bit
            Case Else : Return SqlDbType.NVarChar
        End Select
    End Function

    ''' <summary>Rows of one parent: by the parent's ID (Parent), or by the ID of one of its rows (Sibling).</summary>
    Protected Function ParentWhere(ByVal IDType As IDTypeEnum, Optional ByVal Table As String = Nothing) As String
        If IDType = IDTypeEnum.Sibling Then Return String.Format("[Parent_ID] = (SELECT [Parent_ID] FROM [{0}] WHERE [ID] = @p0)", If(Table, TableName))
        Return "[Parent_ID] = @p0"
    End Function

    ''' <summary>
    ''' One row with the IDs and names of an item and of every item above it, e.g. for a category:
    ''' Inspection_ID, Inspection_Name, InspectionSection_ID, InspectionSection_Name, InspectionCategory_ID,
    ''' InspectionCategory_Name. Tables and Prefixes run from the root (level 1) to the narratives (level 5).
    ''' </summary>
    Protected Function GetBranch(ByVal Level As Integer, ByVal ID As Integer, ByVal Tables() As String, ByVal Prefixes() As String) As TTable
        Dim Cols As New List(Of String)
        Dim From As String = String.Empty
        For i As Integer = Level - 1 To 0 Step -1
            Dim NameCol As String = If(i = 4, "Summary", "Name")
            Cols.Insert(0, String.Format("t{0}.[ID] AS [{1}_ID], t{0}.[{2}] AS [{1}_{2}]", i, Prefixes(i), NameCol))
            If i = Level - 1 Then
                From = String.Format("[{0}] t{1}", Tables(i), i)
            Else
                From &= String.Format(" INNER JOIN [{0}] t{1} ON t{1}.[ID] = t{2}.[Parent_ID]", Tables(i), i, i + 1)
            End If
        Next
        Return Fill(String.Format("SELECT {0} FROM {1} WHERE t{2}.[ID] = @p0", String.Join(", ", Cols.ToArray()), From, Level - 1), ID)
    End Function

    ''' <summary>The selected narratives of a library or an inspection, in the order of the report.</summary>
    Protected Function GetSelectedNarratives(ByVal Prefix As String, ByVal ID As Integer) As TTable
        Return Fill(String.Format("SELECT s.[ID] AS [Section_ID], s.[Name] AS [Section_Name], c.[ID] AS [Category_ID], c.[Name] AS [Category_Name], " & _
            "m.[ID] AS [Component_ID], m.[Name] AS [Component_Name], n.[ID] AS [Narrative_ID], n.[Summary] AS [Narrative_Summary], " & _
            "n.[FullText] AS [Narrative_FullText], n.[NarrativeType] AS [Narrative_Type] " & _
            "FROM [{0}Sections] s INNER JOIN [{0}Categories] c ON c.[Parent_ID] = s.[ID] INNER JOIN [{0}Components] m ON m.[Parent_ID] = c.[ID] " & _
            "INNER JOIN [{0}Narratives] n ON n.[Parent_ID] = m.[ID] WHERE s.[Parent_ID] = @p0 AND n.[Selected] = 1 " & _
            "ORDER BY s.[Sort], c.[Sort], m.[Sort], n.[Sort]", Prefix), ID)
    End Function
End Class

''' <summary>
''' The items of a library or an inspection below its root (sections, categories, components, narratives):
''' loaded by parent, moved and copied with their children.
''' </summary>
Public MustInherit Class TreeItemTableAdapterBase(Of TTable As {DataTable, New})
    Inherits ResidentialTableAdapterBase(Of TTable)

    Protected Sub New(ByVal TableName As String)
        MyBase.New(TableName)
    End Sub

    Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As IDTypeEnum) As TTable
        Return GetChildData("Parent_ID", ID, IDType)
    End Function

    ''' <summary>Moves the item under ParentID, at the end; SyncLibrary (inspection items only) is set when given.</summary>
    Public Function Move(ByVal ID As Integer, ByVal ParentID As Integer, ByVal NewName As String, Optional ByVal SyncLibrary As Boolean? = Nothing) As Integer
        Dim Params As New List(Of SqlParameter) From {P("@ID", ID), P("@Parent_ID", ParentID), P("@NewName", NewName)}
        If SyncLibrary.HasValue Then Params.Add(P("@SyncLibrary", SyncLibrary.Value))
        Return RunProcedure("sp" & TableName & "_Move", Params.ToArray())
    End Function

    ''' <summary>
    ''' Copies the item and its children under ParentID and returns the copy's ID in NewID. The children
    ''' listed in ExcludedChildIDs (comma-separated IDs) are left out; Sort (Nothing: at the end) and
    ''' VirtualColumnsXML (Nothing: the source's) are the copy's when given.
    ''' </summary>
    Public Function Copy(ByVal ID As Integer, ByVal ParentID As Integer, ByRef NewID As Integer?, ByVal NewName As String, ByVal ExcludedChildIDs As String, ByVal Sort As Integer?, ByVal VirtualColumnsXML As String) As Integer
        Dim NewIDParam As New SqlParameter("@NewID", SqlDbType.Int)
        NewIDParam.Direction = ParameterDirection.Output
        Dim Params As New List(Of SqlParameter) From {P("@ID", ID), P("@Parent_ID", ParentID), NewIDParam, P("@NewName", NewName), P("@Sort", Sort), P("@VirtualColumnsXML", VirtualColumnsXML)}
        If Not String.IsNullOrEmpty(ExcludedChildIDs) Then Params.Add(P("@ExcludedChildIDs", ExcludedChildIDs))
        Dim Result As Integer = RunProcedure("sp" & TableName & "_Copy", Params.ToArray())
        NewID = If(IsDBNull(NewIDParam.Value), Nothing, CType(NewIDParam.Value, Integer?))
        Return Result
    End Function

    ''' <summary>The narratives' copy: they have no children to leave out.</summary>
    Public Function Copy(ByVal ID As Integer, ByVal ParentID As Integer, ByRef NewID As Integer?, ByVal NewName As String, ByVal Sort As Integer?, ByVal VirtualColumnsXML As String) As Integer
        Return Copy(ID, ParentID, NewID, NewName, Nothing, Sort, VirtualColumnsXML)
    End Function
End Class

Namespace LibraryAccessTableAdapters

    Public Class LibrariesTableAdapter
        Inherits ResidentialTableAdapterBase(Of LibraryAccess.LibrariesDataTable)
        Public Sub New()
            MyBase.New("Libraries")
        End Sub

        Public Function GetDataByID(ByVal ID As Integer) As LibraryAccess.LibrariesDataTable
            Return Fill(SelectSQL("[ID] = @p0"), ID)
        End Function

        ''' <summary>Adds a library and returns its ID in ID; given a SourceLibraryID, the new library gets that library's content.</summary>
        Public Function Insert(ByRef ID As Integer?, ByVal Name As String, ByVal Sort As Integer?, ByVal PrintOptionsXML As String, ByVal VirtualColumnsXML As String, ByVal SourceLibraryID As Integer?) As Integer
            ID = InsertItem(Nothing, "Name", Name, "Sort", If(Sort, 0), "PrintOptionsXML", PrintOptionsXML, "VirtualColumnsXML", VirtualColumnsXML)
            If SourceLibraryID.GetValueOrDefault() > 0 Then CopyContent(SourceLibraryID.Value, ID.Value)
            Return 1
        End Function

        Public Function Delete(ByVal ID As Integer) As Integer
            Return Execute("DELETE FROM [Libraries] WHERE [ID] = @p0", ID)
        End Function

        Private Sub CopyContent(ByVal SourceID As Integer, ByVal TargetID As Integer)
            RunProcedure("spLibraries_CopyContent", P("@SourceID", SourceID), P("@TargetID", TargetID))
        End Sub

        ' A library row added with a SourceLibraryID (CreateLibraryDialog) is filled from that library once stored.
        Public Shadows Function Update(ByVal Table As DataTable) As Integer
            Return Update(Table.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

        Public Shadows Function Update(ByVal Row As DataRow) As Integer
            Return Update(New DataRow() {Row})
        End Function

        Public Shadows Function Update(ByVal Rows() As DataRow) As Integer
            Dim Copies As New List(Of LibraryAccess.LibrariesRow)
            For Each Row As LibraryAccess.LibrariesRow In Rows
                If Row.RowState = DataRowState.Added AndAlso Not Row.IsSourceLibraryIDNull AndAlso Row.SourceLibraryID > 0 Then Copies.Add(Row)
            Next
            Dim Count As Integer = MyBase.Update(Rows)
            For Each Row As LibraryAccess.LibrariesRow In Copies
                CopyContent(Row.SourceLibraryID, Row.ID)
            Next
            Return Count
        End Function
    End Class

    Public Class LibrarySectionsTableAdapter
        Inherits TreeItemTableAdapterBase(Of LibraryAccess.LibrarySectionsDataTable)
        Public Sub New()
            MyBase.New("LibrarySections")
        End Sub
        Public Function Insert(ByRef ID As Integer?, ByVal Parent_ID As Integer, ByVal Name As String, ByVal Sort As Integer?, ByVal VirtualColumnsXML As String) As Integer
            ID = InsertItem("Parent_ID", "Parent_ID", Parent_ID, "Name", Name, "Sort", Sort, "VirtualColumnsXML", VirtualColumnsXML)
            Return 1
        End Function
    End Class

    Public Class LibraryCategoriesTableAdapter
        Inherits TreeItemTableAdapterBase(Of LibraryAccess.LibraryCategoriesDataTable)
        Public Sub New()
            MyBase.New("LibraryCategories")
        End Sub
        Public Function Insert(ByRef ID As Integer?, ByVal Parent_ID As Integer, ByVal Name As String, ByVal Sort As Integer?, ByVal VirtualColumnsXML As String) As Integer
            ID = InsertItem("Parent_ID", "Parent_ID", Parent_ID, "Name", Name, "Sort", Sort, "VirtualColumnsXML", VirtualColumnsXML)
            Return 1
        End Function
    End Class

    Public Class LibraryComponentsTableAdapter
        Inherits TreeItemTableAdapterBase(Of LibraryAccess.LibraryComponentsDataTable)
        Public Sub New()
            MyBase.New("LibraryComponents")
        End Sub
        Public Function Insert(ByRef ID As Integer?, ByVal Parent_ID As Integer, ByVal Name As String, ByVal Sort As Integer?, ByVal VirtualColumnsXML As String) As Integer
            ID = InsertItem("Parent_ID", "Parent_ID", Parent_ID, "Name", Name, "Sort", Sort, "VirtualColumnsXML", VirtualColumnsXML)
            Return 1
        End Function
    End Class

    Public Class LibraryNarrativesTableAdapter
        Inherits TreeItemTableAdapterBase(Of LibraryAccess.LibraryNarrativesDataTable)
        Public Sub New()
            MyBase.New("LibraryNarratives")
        End Sub
        Public Function Insert(ByRef ID As Integer?, ByVal Parent_ID As Integer, ByVal NarrativeType As String, ByVal Summary As String, ByVal FullText As String, ByVal Selected As Boolean, ByVal Sort As Integer?, ByVal VirtualColumnsXML As String) As Integer
            ID = InsertItem("Parent_ID", "Parent_ID", Parent_ID, "NarrativeType", NarrativeType, "Summary", Summary, "FullText", FullText, _
                            "Selected", Selected, "Sort", Sort, "VirtualColumnsXML", VirtualColumnsXML)
            Return 1
        End Function
    End Class

    Public Class LibraryNarrativePicturesTableAdapter
        Inherits ResidentialTableAdapterBase(Of LibraryAccess.LibraryNarrativePicturesDataTable)
        Public Sub New()
            MyBase.New("LibraryNarrativePictures")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As IDTypeEnum) As LibraryAccess.LibraryNarrativePicturesDataTable
            Return GetChildData("Parent_ID", ID, IDType)
        End Function
        Public Function Insert(ByRef ID As Integer?, ByVal Parent_ID As Integer, ByVal Caption As String, ByVal Sort As Integer?, ByVal OriginalImageData As Byte(), ByVal AnnotationData As Byte(), ByVal CompositeImageData As Byte(), ByVal CompositeThumbnailData As Byte(), ByVal VirtualColumnsXML As String) As Integer
            ID = InsertItem("Parent_ID", "Parent_ID", Parent_ID, "Caption", Caption, "Sort", Sort, "OriginalImageData", OriginalImageData, "AnnotationData", AnnotationData, _
                            "CompositeImageData", CompositeImageData, "CompositeThumbnailData", CompositeThumbnailData, "VirtualColumnsXML", VirtualColumnsXML)
            Return 1
        End Function
    End Class

    ''' <summary>The narrative pictures without their full-size images.</summary>
    Public Class LibraryNarrativePictureThumbnailsTableAdapter
        Inherits ResidentialTableAdapterBase(Of LibraryAccess.LibraryNarrativePictureThumbnailsDataTable)
        Public Sub New()
            MyBase.New("LibraryNarrativePictures")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As IDTypeEnum) As LibraryAccess.LibraryNarrativePictureThumbnailsDataTable
            Return Fill("SELECT [ID], [Caption], [Sort], [CompositeThumbnailData], [Parent_ID], [VirtualColumnsXML] FROM [LibraryNarrativePictures] WHERE " & ParentWhere(IDType) & " ORDER BY [Sort]", ID)
        End Function
    End Class

    Public Class LibraryItemBranchTableAdapter
        Inherits ResidentialTableAdapterBase(Of LibraryAccess.LibraryItemBranchDataTable)
        Public Sub New()
            MyBase.New("Libraries")
        End Sub
        Public Overloads Function GetData(ByVal Level As HeirarchyLevelEnum, ByVal ID As Integer) As LibraryAccess.LibraryItemBranchDataTable
            Return GetBranch(Level, ID, New String() {"Libraries", "LibrarySections", "LibraryCategories", "LibraryComponents", "LibraryNarratives"}, _
                             New String() {"Library", "LibrarySection", "LibraryCategory", "LibraryComponent", "LibraryNarrative"})
        End Function
    End Class

    Public Class SelectedNarrativesTableAdapter
        Inherits ResidentialTableAdapterBase(Of LibraryAccess.SelectedNarrativesDataTable)
        Public Sub New()
            MyBase.New("LibraryNarratives")
        End Sub
        Public Function GetDataByLibraryID(ByVal Library_ID As Integer) As LibraryAccess.SelectedNarrativesDataTable
            Return GetSelectedNarratives("Library", Library_ID)
        End Function
    End Class
End Namespace

Namespace InspectionAccessTableAdapters

    Public Class InspectionsTableAdapter
        Inherits ResidentialTableAdapterBase(Of InspectionAccess.InspectionsDataTable)
        Public Sub New()
            MyBase.New("Inspections")
            ' Set in the database by spInspection*_LoadFromLibrary and spInspections_Copy; saving the row leaves them as stored.
            ProcedureColumns = New String() {"ChildSectionsLoaded", "ChildDocumentsLoaded", "ChildGeneralCommentsLoaded"}
        End Sub

        ''' <summary>
        ''' Fills the new inspection TargetID from SourceID: its sections, categories and components,
        ''' the narratives and pictures when CopyNarrativesAndPictures, and the cover picture and contacts
        ''' with CopyHeaderInfo (an addendum).
        ''' </summary>
        Public Function Copy(ByVal SourceID As Integer, ByVal TargetID As Integer, ByVal CopyHeaderInfo As Boolean, ByVal CopyNarrativesAndPictures As Boolean) As Integer
            Return RunProcedure("spInspections_Copy", P("@SourceID", SourceID), P("@TargetID", TargetID), _
                                P("@CopyHeaderInfo", CopyHeaderInfo), P("@CopyNarrativesAndPictures", CopyNarrativesAndPictures))
        End Function
    End Class

    Public Class InspectionSectionsTableAdapter
        Inherits TreeItemTableAdapterBase(Of InspectionAccess.InspectionSectionsDataTable)
        Public Sub New()
            MyBase.New("InspectionSections")
        End Sub
        ''' <summary>An inspection's first load of its sections copies in its library's (spInspectionSections_LoadFromLibrary).</summary>
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As IDTypeEnum) As InspectionAccess.InspectionSectionsDataTable
            If IDType = IDTypeEnum.Parent AndAlso ID.HasValue Then RunProcedure("spInspectionSections_LoadFromLibrary", P("@Parent_ID", ID.Value))
            Return MyBase.GetData(ID, IDType)
        End Function
    End Class

    Public Class InspectionCategoriesTableAdapter
        Inherits TreeItemTableAdapterBase(Of InspectionAccess.InspectionCategoriesDataTable)
        Public Sub New()
            MyBase.New("InspectionCategories")
        End Sub
    End Class

    Public Class InspectionComponentsTableAdapter
        Inherits TreeItemTableAdapterBase(Of InspectionAccess.InspectionComponentsDataTable)
        Public Sub New()
            MyBase.New("InspectionComponents")
        End Sub
    End Class

    Public Class InspectionNarrativesTableAdapter
        Inherits TreeItemTableAdapterBase(Of InspectionAccess.InspectionNarrativesDataTable)
        Public Sub New()
            MyBase.New("InspectionNarratives")
        End Sub
    End Class

    Public Class InspectionNarrativePicturesTableAdapter
        Inherits ResidentialTableAdapterBase(Of InspectionAccess.InspectionNarrativePicturesDataTable)
        Public Sub New()
            MyBase.New("InspectionNarrativePictures")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As IDTypeEnum) As InspectionAccess.InspectionNarrativePicturesDataTable
            Return GetChildData("Parent_ID", ID, IDType)
        End Function
        Public Function Insert(ByRef ID As Integer?, ByVal Parent_ID As Integer, ByVal Caption As String, ByVal Sort As Integer?, ByVal OriginalImageData As Byte(), ByVal AnnotationData As Byte(), ByVal CompositeImageData As Byte(), ByVal CompositeThumbnailData As Byte(), ByVal VirtualColumnsXML As String, ByVal SyncLibrary As Boolean) As Integer
            ID = InsertItem("Parent_ID", "Parent_ID", Parent_ID, "Caption", Caption, "Sort", Sort, "OriginalImageData", OriginalImageData, "AnnotationData", AnnotationData, _
                            "CompositeImageData", CompositeImageData, "CompositeThumbnailData", CompositeThumbnailData, "VirtualColumnsXML", VirtualColumnsXML, "SyncLibrary", SyncLibrary)
            Return 1
        End Function
    End Class

    ''' <summary>The narrative pictures without their full-size images.</summary>
    Public Class InspectionNarrativePictureThumbnailsTableAdapter
        Inherits ResidentialTableAdapterBase(Of InspectionAccess.InspectionNarrativePictureThumbnailsDataTable)
        Public Sub New()
            MyBase.New("InspectionNarrativePictures")
        End Sub
        Public Overloads Function GetData(ByVal ID As Integer?, ByVal IDType As IDTypeEnum) As InspectionAccess.InspectionNarrativePictureThumbnailsDataTable
            Return Fill("SELECT [ID], [LibraryItem_ID], [Parent_ID], [Caption], [Sort], [CompositeThumbnailData], [VirtualColumnsXML] FROM [InspectionNarrativePictures] WHERE " & ParentWhere(IDType) & " ORDER BY [Sort]", ID)
        End Function
    End Class

    Public Class InspectionItemBranchTableAdapter
        Inherits ResidentialTableAdapterBase(Of InspectionAccess.InspectionItemBranchDataTable)
        Public Sub New()
            MyBase.New("Inspections")
        End Sub
        Public Overloads Function GetData(ByVal Level As HeirarchyLevelEnum, ByVal ID As Integer) As InspectionAccess.InspectionItemBranchDataTable
            Return GetBranch(Level, ID, New String() {"Inspections", "InspectionSections", "InspectionCategories", "InspectionComponents", "InspectionNarratives"}, _
                             New String() {"Inspection", "InspectionSection", "InspectionCategory", "InspectionComponent", "InspectionNarrative"})
        End Function
    End Class

    Public Class SelectedNarrativesTableAdapter
        Inherits ResidentialTableAdapterBase(Of InspectionAccess.SelectedNarrativesDataTable)
        Public Sub New()
            MyBase.New("InspectionNarratives")
        End Sub
        Public Function GetDataByInspectionID(ByVal Inspection_ID As Integer) As InspectionAccess.SelectedNarrativesDataTable
            Return GetSelectedNarratives("Inspection", Inspection_ID)
        End Function
    End Class
End Namespace
