Imports System.Data.SqlClient

Namespace DAL
    ''' <summary>
    ''' The report data of one inspection's selected narratives: one Narratives row per narrative,
    ''' in report order, with its section, category and component, its line label ("1.2.3": section,
    ''' category, line) and its figure set (numbered in order over the narratives that have
    ''' pictures, 0 for none); and one NarrativePictures row per picture ("Figure 3.1" is the first
    ''' picture of figure set 3). Each row holds itself in its DataRow column for the reports.
    ''' </summary>
    Public Class NarrativesDataSet
        Inherits DataSet

        Public Const PicturesRelationName As String = "FK_Narratives_NarrativePictures"

        Public ReadOnly InspectionID As Integer
        Public ReadOnly Narratives As New NarrativesDataTable()
        Public ReadOnly NarrativePictures As New NarrativePicturesDataTable()

        Private Const NarrativesSQL As String = _
            "SELECT s.[ID] AS [Section_ID], s.[Name] AS [Section_Name], s.[VirtualColumnsXML] AS [Section_XML], " & _
            "c.[ID] AS [Category_ID], c.[Name] AS [Category_Name], c.[VirtualColumnsXML] AS [Category_XML], " & _
            "m.[ID] AS [Component_ID], m.[Name] AS [Component_Name], m.[VirtualColumnsXML] AS [Component_XML], " & _
            "n.[ID] AS [Narrative_ID], n.[NarrativeType] AS [Narrative_Type], n.[Summary] AS [Narrative_Summary], " & _
            "n.[FullText] AS [Narrative_FullText], t.[IncludeInSummary], t.[OverrideNarrativeColor] " & _
            "FROM [InspectionSections] s INNER JOIN [InspectionCategories] c ON c.[Parent_ID] = s.[ID] " & _
            "INNER JOIN [InspectionComponents] m ON m.[Parent_ID] = c.[ID] INNER JOIN [InspectionNarratives] n ON n.[Parent_ID] = m.[ID] " & _
            "LEFT JOIN [NarrativeTypes] t ON t.[Name] = n.[NarrativeType] " & _
            "WHERE s.[Parent_ID] = @Inspection_ID AND n.[Selected] = 1 " & _
            "ORDER BY s.[Sort], s.[ID], c.[Sort], c.[ID], m.[Sort], m.[ID], n.[Sort], n.[ID]"

        Private Const PicturesSQL As String = _
            "SELECT p.[Parent_ID], p.[Caption], ISNULL(p.[CompositeImageData], p.[OriginalImageData]) AS [ImageData] " & _
            "FROM [InspectionNarrativePictures] p INNER JOIN [InspectionNarratives] n ON n.[ID] = p.[Parent_ID] " & _
            "INNER JOIN [InspectionComponents] m ON m.[ID] = n.[Parent_ID] INNER JOIN [InspectionCategories] c ON c.[ID] = m.[Parent_ID] " & _
            "INNER JOIN [InspectionSections] s ON s.[ID] = c.[Parent_ID] " & _
            "WHERE s.[Parent_ID] = @Inspection_ID AND n.[Selected] = 1 ORDER BY p.[Sort], p.[ID]"

        Public Sub New(ByVal InspectionID As Integer)
            Me.InspectionID = InspectionID
            Tables.Add(Narratives)
            Tables.Add(NarrativePictures)
            Relations.Add(PicturesRelationName, Narratives.Columns("Narrative_ID"), NarrativePictures.Columns("Narrative_ID"))
        End Sub

        Public Sub LoadData(ByVal InspectionID As Integer)
            Clear()
            Dim Items As DataTable = Query(NarrativesSQL, InspectionID)
            Dim Pictures As DataTable = Query(PicturesSQL, InspectionID)

            Dim SectionNo, CategoryNo, LineNo, FigureSet As Integer
            Dim LastSectionID, LastCategoryID As Object
            For Each Item As DataRow In Items.Rows
                If Not Item("Section_ID").Equals(LastSectionID) Then
                    SectionNo += 1
                    CategoryNo = 0
                    LastSectionID = Item("Section_ID")
                    LastCategoryID = Nothing
                End If
                If Not Item("Category_ID").Equals(LastCategoryID) Then
                    CategoryNo += 1
                    LineNo = 0
                    LastCategoryID = Item("Category_ID")
                End If
                LineNo += 1

                Dim N As NarrativesRow = CType(Narratives.NewRow(), NarrativesRow)
                For Each Name As String In New String() {"Section_ID", "Section_Name", "Category_ID", "Category_Name", "Component_ID", "Component_Name", _
                                                         "Narrative_ID", "Narrative_Type", "Narrative_Summary", "Narrative_FullText"}
                    N(Name) = Item(Name)
                Next
                N("Section_Notes") = Notes(Item("Section_XML"))
                N("Category_Notes") = Notes(Item("Category_XML"))
                N("Component_Notes") = Notes(Item("Component_XML"))
                N("IncludeInSummary") = Not IsDBNull(Item("IncludeInSummary")) AndAlso CBool(Item("IncludeInSummary"))
                N("OverrideNarrativeColor") = Not IsDBNull(Item("OverrideNarrativeColor")) AndAlso CBool(Item("OverrideNarrativeColor"))
                N("Narrative_Label") = String.Format("{0}.{1}.{2}", SectionNo, CategoryNo, LineNo)

                Dim NarrativePictureRows() As DataRow = Pictures.Select("Parent_ID = " & CInt(Item("Narrative_ID")))
                N("FigureSet_Ordinal") = 0
                If NarrativePictureRows.Length > 0 Then
                    FigureSet += 1
                    N("FigureSet_Ordinal") = FigureSet
                End If
                N("DataRow") = N
                Narratives.Rows.Add(N)

                For i As Integer = 0 To NarrativePictureRows.Length - 1
                    Dim P As NarrativePicturesRow = CType(NarrativePictures.NewRow(), NarrativePicturesRow)
                    P("Narrative_ID") = N("Narrative_ID")
                    P("Narrative_Summary") = N("Narrative_Summary")
                    P("FigureSet_Ordinal") = FigureSet
                    P("Figure_Label") = String.Format("{0}.{1}", FigureSet, i + 1)
                    P("Figure_Caption") = NarrativePictureRows(i)("Caption")
                    P("Figure_Data") = NarrativePictureRows(i)("ImageData")
                    P("DataRow") = P
                    NarrativePictures.Rows.Add(P)
                Next
            Next
        End Sub

        Private Shared Function Query(ByVal SQL As String, ByVal InspectionID As Integer) As DataTable
            Dim Result As New DataTable()
            Using Adapter As New SqlDataAdapter(SQL, MainConnectionString)
                Adapter.SelectCommand.Parameters.AddWithValue("@Inspection_ID", InspectionID)
                Adapter.Fill(Result)
            End Using
            Return Result
        End Function

        ''' <summary>The Notes field of an item's virtual columns, or DBNull.</summary>
        Private Shared Function Notes(ByVal VirtualColumnsXML As Object) As Object
            If IsDBNull(VirtualColumnsXML) OrElse CStr(VirtualColumnsXML).Trim.Length = 0 Then Return DBNull.Value
            Try
                For Each Field As XElement In XElement.Parse(CStr(VirtualColumnsXML)).Elements("field")
                    If String.Equals(CStr(Field.Attribute("name")), "Notes", StringComparison.OrdinalIgnoreCase) Then Return Field.Value
                Next
            Catch ex As System.Xml.XmlException
            End Try
            Return DBNull.Value
        End Function

        Public Class NarrativesDataTable
            Inherits DataTable
            Implements IEnumerable

            Public ReadOnly Views As NarrativeViews

            Public Sub New()
                MyBase.New("Narratives")
                For Each Name As String In New String() {"Section_ID", "Category_ID", "Component_ID", "Narrative_ID", "FigureSet_Ordinal"}
                    Columns.Add(Name, GetType(Integer))
                Next
                For Each Name As String In New String() {"Section_Name", "Section_Notes", "Category_Name", "Category_Notes", "Component_Name", "Component_Notes", _
                                                         "Narrative_Type", "Narrative_Label", "Narrative_Summary", "Narrative_FullText"}
                    Columns.Add(Name, GetType(String))
                Next
                Columns.Add("IncludeInSummary", GetType(Boolean))
                Columns.Add("OverrideNarrativeColor", GetType(Boolean))
                Columns.Add("DataRow", GetType(DataRow)).ColumnMapping = MappingType.Hidden
                Views = New NarrativeViews(Me)
            End Sub

            Protected Overrides Function GetRowType() As Type
                Return GetType(NarrativesRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New NarrativesRow(builder)
            End Function

            Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
                Return Rows.GetEnumerator()
            End Function
        End Class

        ''' <summary>The full report prints every narrative, the summary those whose type is marked for it.</summary>
        Public Class NarrativeViews
            Public ReadOnly FullReport As DataView
            Public ReadOnly SummaryReport As DataView

            Public Sub New(ByVal Table As DataTable)
                FullReport = New DataView(Table, "", "", DataViewRowState.CurrentRows)
                SummaryReport = New DataView(Table, "IncludeInSummary = True", "", DataViewRowState.CurrentRows)
            End Sub
        End Class

        Public Class NarrativesRow
            Inherits DataRow

            Friend Sub New(ByVal Builder As DataRowBuilder)
                MyBase.New(Builder)
            End Sub

            Public ReadOnly Property Section_Name() As String
                Get
                    Return CStr(Me("Section_Name"))
                End Get
            End Property

            Public ReadOnly Property Category_Name() As String
                Get
                    Return CStr(Me("Category_Name"))
                End Get
            End Property

            Public ReadOnly Property Component_Name() As String
                Get
                    Return CStr(Me("Component_Name"))
                End Get
            End Property

            Public ReadOnly Property Narrative_Label() As String
                Get
                    Return CStr(Me("Narrative_Label"))
                End Get
            End Property

            Public ReadOnly Property Narrative_Type() As String
                Get
                    Return CStr(Me("Narrative_Type"))
                End Get
            End Property

            Public ReadOnly Property Narrative_Summary() As String
                Get
                    Return CStr(Me("Narrative_Summary"))
                End Get
            End Property

            Public ReadOnly Property Narrative_FullText() As String
                Get
                    Return CStr(Me("Narrative_FullText"))
                End Get
            End Property

            Public ReadOnly Property OverrideNarrativeColor() As Boolean
                Get
                    Return CBool(Me("OverrideNarrativeColor"))
                End Get
            End Property

            Public ReadOnly Property FigureSet_Ordinal() As Integer
                Get
                    Return CInt(Me("FigureSet_Ordinal"))
                End Get
            End Property
        End Class

        Public Class NarrativePicturesDataTable
            Inherits DataTable

            Public Sub New()
                MyBase.New("NarrativePictures")
                Columns.Add("Narrative_ID", GetType(Integer))
                Columns.Add("FigureSet_Ordinal", GetType(Integer))
                Columns.Add("Narrative_Summary", GetType(String))
                Columns.Add("Figure_Label", GetType(String))
                Columns.Add("Figure_Caption", GetType(String))
                Columns.Add("Figure_Data", GetType(Byte()))
                Columns.Add("DataRow", GetType(DataRow)).ColumnMapping = MappingType.Hidden
            End Sub

            Protected Overrides Function GetRowType() As Type
                Return GetType(NarrativePicturesRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New NarrativePicturesRow(builder)
            End Function
        End Class

        Public Class NarrativePicturesRow
            Inherits DataRow

            Friend Sub New(ByVal Builder As DataRowBuilder)
                MyBase.New(Builder)
            End Sub

            Public ReadOnly Property FigureSet_Ordinal() As Integer
                Get
                    Return CInt(Me("FigureSet_Ordinal"))
                End Get
            End Property

            Public ReadOnly Property Narrative_Summary() As String
                Get
                    Return CStr(Me("Narrative_Summary"))
                End Get
            End Property

            Public ReadOnly Property Figure_Label() As String
                Get
                    Return CStr(Me("Figure_Label"))
                End Get
            End Property

            Public ReadOnly Property Figure_Caption() As String
                Get
                    Return If(IsNull("Figure_Caption"), String.Empty, CStr(Me("Figure_Caption")))
                End Get
            End Property
        End Class
    End Class
End Namespace
