Option Strict Off
Option Explicit On

Namespace DataSets
    ''' <summary>
    ''' An inspection's print options (PrintOptions.dat): the report sections chosen, in order, and one
    ''' row of options per part of the report; a new row takes the defaults below.
    ''' </summary>
    Public Class PrintOptionsDataSet
        Inherits System.Data.DataSet

        Public Sub New()
            DataSetName = "PrintOptionsDataSet"
            Tables.Add(New PrintSectionsDataTable)
            Tables.Add(New CommonOptionsDataTable)
            Tables.Add(New TOCOptionsDataTable)
            Tables.Add(New ExecutiveSummaryOptionsDataTable)
            Tables.Add(New BuildingGeneralInfoOptionsDataTable)
            Tables.Add(New NarrativeOptionsDataTable)
            Tables.Add(New NarrativeInlineImagesOptionsDataTable)
            Tables.Add(New BuildingExpenseSummaryOptionsDataTable)
            Tables.Add(New AddendumPicturesOptionsDataTable)
        End Sub

        Public ReadOnly Property PrintSections() As PrintSectionsDataTable
            Get
                Return CType(Tables("PrintSections"), PrintSectionsDataTable)
            End Get
        End Property

        Public ReadOnly Property CommonOptions() As CommonOptionsDataTable
            Get
                Return CType(Tables("CommonOptions"), CommonOptionsDataTable)
            End Get
        End Property

        Public ReadOnly Property TOCOptions() As TOCOptionsDataTable
            Get
                Return CType(Tables("TOCOptions"), TOCOptionsDataTable)
            End Get
        End Property

        Public ReadOnly Property ExecutiveSummaryOptions() As ExecutiveSummaryOptionsDataTable
            Get
                Return CType(Tables("ExecutiveSummaryOptions"), ExecutiveSummaryOptionsDataTable)
            End Get
        End Property

        Public ReadOnly Property BuildingGeneralInfoOptions() As BuildingGeneralInfoOptionsDataTable
            Get
                Return CType(Tables("BuildingGeneralInfoOptions"), BuildingGeneralInfoOptionsDataTable)
            End Get
        End Property

        Public ReadOnly Property NarrativeOptions() As NarrativeOptionsDataTable
            Get
                Return CType(Tables("NarrativeOptions"), NarrativeOptionsDataTable)
            End Get
        End Property

        Public ReadOnly Property NarrativeInlineImagesOptions() As NarrativeInlineImagesOptionsDataTable
            Get
                Return CType(Tables("NarrativeInlineImagesOptions"), NarrativeInlineImagesOptionsDataTable)
            End Get
        End Property

        Public ReadOnly Property BuildingExpenseSummaryOptions() As BuildingExpenseSummaryOptionsDataTable
            Get
                Return CType(Tables("BuildingExpenseSummaryOptions"), BuildingExpenseSummaryOptionsDataTable)
            End Get
        End Property

        Public ReadOnly Property AddendumPicturesOptions() As AddendumPicturesOptionsDataTable
            Get
                Return CType(Tables("AddendumPicturesOptions"), AddendumPicturesOptionsDataTable)
            End Get
        End Property

        Public Class PrintSectionsDataTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable

            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Rows.GetEnumerator()
            End Function

            Public Sub New()
                MyBase.New("PrintSections")
                Columns.Add("ItemTypeName", GetType(String))
                Columns.Add("DisplayName", GetType(String)).DefaultValue = ""
                Columns.Add("Selected", GetType(Boolean)).DefaultValue = True
                Columns.Add("Expanded", GetType(Boolean)).DefaultValue = False
                PrimaryKey = New System.Data.DataColumn() {Columns("ItemTypeName")}
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As PrintSectionsRow
                Get
                    Return CType(Rows(Index), PrintSectionsRow)
                End Get
            End Property

            Public Function NewPrintSectionsRow() As PrintSectionsRow
                Return CType(NewRow(), PrintSectionsRow)
            End Function

            Public Sub AddPrintSectionsRow(ByVal Row As PrintSectionsRow)
                Rows.Add(Row)
            End Sub

            Public Function FindByItemTypeName(ByVal ItemTypeName As String) As PrintSectionsRow
                Return CType(Rows.Find(ItemTypeName), PrintSectionsRow)
            End Function

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New PrintSectionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(PrintSectionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New PrintSectionsDataTable
            End Function
        End Class

        Public Class PrintSectionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property ItemTypeName() As String
                Get
                    Return CType(Me("ItemTypeName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("ItemTypeName") = Value
                End Set
            End Property

            Public Property DisplayName() As String
                Get
                    Return CType(Me("DisplayName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("DisplayName") = Value
                End Set
            End Property

            Public Property Selected() As Boolean
                Get
                    Return CType(Me("Selected"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("Selected") = Value
                End Set
            End Property

            Public Property Expanded() As Boolean
                Get
                    Return CType(Me("Expanded"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("Expanded") = Value
                End Set
            End Property
        End Class

        Public Class CommonOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("CommonOptions")
                Columns.Add("CompanyLogoPrintHeight", GetType(Single)).DefaultValue = 1.0F
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As CommonOptionsRow
                Get
                    Return CType(Rows(Index), CommonOptionsRow)
                End Get
            End Property

            Public Function NewCommonOptionsRow() As CommonOptionsRow
                Return CType(NewRow(), CommonOptionsRow)
            End Function

            Public Sub AddCommonOptionsRow(ByVal Row As CommonOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New CommonOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(CommonOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New CommonOptionsDataTable
            End Function
        End Class

        Public Class CommonOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property CompanyLogoPrintHeight() As Single
                Get
                    Return CType(Me("CompanyLogoPrintHeight"), Single)
                End Get
                Set(ByVal Value As Single)
                    Me("CompanyLogoPrintHeight") = Value
                End Set
            End Property
        End Class

        Public Class TOCOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("TOCOptions")
                Columns.Add("NarrativesTOCDepth", GetType(Integer)).DefaultValue = 5
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As TOCOptionsRow
                Get
                    Return CType(Rows(Index), TOCOptionsRow)
                End Get
            End Property

            Public Function NewTOCOptionsRow() As TOCOptionsRow
                Return CType(NewRow(), TOCOptionsRow)
            End Function

            Public Sub AddTOCOptionsRow(ByVal Row As TOCOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New TOCOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(TOCOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New TOCOptionsDataTable
            End Function
        End Class

        Public Class TOCOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property NarrativesTOCDepth() As Integer
                Get
                    Return CType(Me("NarrativesTOCDepth"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("NarrativesTOCDepth") = Value
                End Set
            End Property
        End Class

        Public Class ExecutiveSummaryOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("ExecutiveSummaryOptions")
                Columns.Add("PrintProbableCosts", GetType(Boolean)).DefaultValue = True
                Columns.Add("PrintEmptyCostTypes", GetType(Boolean)).DefaultValue = False
                Columns.Add("ProbableCostsTitle", GetType(String)).DefaultValue = "Probable Costs"
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As ExecutiveSummaryOptionsRow
                Get
                    Return CType(Rows(Index), ExecutiveSummaryOptionsRow)
                End Get
            End Property

            Public Function NewExecutiveSummaryOptionsRow() As ExecutiveSummaryOptionsRow
                Return CType(NewRow(), ExecutiveSummaryOptionsRow)
            End Function

            Public Sub AddExecutiveSummaryOptionsRow(ByVal Row As ExecutiveSummaryOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New ExecutiveSummaryOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(ExecutiveSummaryOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New ExecutiveSummaryOptionsDataTable
            End Function
        End Class

        Public Class ExecutiveSummaryOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property PrintProbableCosts() As Boolean
                Get
                    Return CType(Me("PrintProbableCosts"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("PrintProbableCosts") = Value
                End Set
            End Property

            Public Property PrintEmptyCostTypes() As Boolean
                Get
                    Return CType(Me("PrintEmptyCostTypes"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("PrintEmptyCostTypes") = Value
                End Set
            End Property

            Public Property ProbableCostsTitle() As String
                Get
                    Return CType(Me("ProbableCostsTitle"), String)
                End Get
                Set(ByVal Value As String)
                    Me("ProbableCostsTitle") = Value
                End Set
            End Property
        End Class

        Public Class BuildingGeneralInfoOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("BuildingGeneralInfoOptions")
                Columns.Add("Print", GetType(Boolean)).DefaultValue = True
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As BuildingGeneralInfoOptionsRow
                Get
                    Return CType(Rows(Index), BuildingGeneralInfoOptionsRow)
                End Get
            End Property

            Public Function NewBuildingGeneralInfoOptionsRow() As BuildingGeneralInfoOptionsRow
                Return CType(NewRow(), BuildingGeneralInfoOptionsRow)
            End Function

            Public Sub AddBuildingGeneralInfoOptionsRow(ByVal Row As BuildingGeneralInfoOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New BuildingGeneralInfoOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(BuildingGeneralInfoOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New BuildingGeneralInfoOptionsDataTable
            End Function
        End Class

        Public Class BuildingGeneralInfoOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property Print() As Boolean
                Get
                    Return CType(Me("Print"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("Print") = Value
                End Set
            End Property
        End Class

        Public Class NarrativeOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("NarrativeOptions")
                Columns.Add("NarrativeFontName", GetType(String)).DefaultValue = "Arial"
                Columns.Add("NarrativeFontSize", GetType(Single)).DefaultValue = 10F
                Columns.Add("NarrativeFontStyle", GetType(Integer)).DefaultValue = 0
                Columns.Add("OverrideNarrativeFont", GetType(Boolean)).DefaultValue = False
                Columns.Add("PrintInlineImages", GetType(Boolean)).DefaultValue = True
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As NarrativeOptionsRow
                Get
                    Return CType(Rows(Index), NarrativeOptionsRow)
                End Get
            End Property

            Public Function NewNarrativeOptionsRow() As NarrativeOptionsRow
                Return CType(NewRow(), NarrativeOptionsRow)
            End Function

            Public Sub AddNarrativeOptionsRow(ByVal Row As NarrativeOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New NarrativeOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(NarrativeOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New NarrativeOptionsDataTable
            End Function
        End Class

        Public Class NarrativeOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property NarrativeFontName() As String
                Get
                    Return CType(Me("NarrativeFontName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeFontName") = Value
                End Set
            End Property

            Public Property NarrativeFontSize() As Single
                Get
                    Return CType(Me("NarrativeFontSize"), Single)
                End Get
                Set(ByVal Value As Single)
                    Me("NarrativeFontSize") = Value
                End Set
            End Property

            Public Property NarrativeFontStyle() As FontStyle
                Get
                    Return CType(Me("NarrativeFontStyle"), FontStyle)
                End Get
                Set(ByVal Value As FontStyle)
                    Me("NarrativeFontStyle") = Value
                End Set
            End Property

            Public Property OverrideNarrativeFont() As Boolean
                Get
                    Return CType(Me("OverrideNarrativeFont"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("OverrideNarrativeFont") = Value
                End Set
            End Property

            Public Property PrintInlineImages() As Boolean
                Get
                    Return CType(Me("PrintInlineImages"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("PrintInlineImages") = Value
                End Set
            End Property
        End Class

        Public Class NarrativeInlineImagesOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("NarrativeInlineImagesOptions")
                Columns.Add("ImagesPerRow", GetType(Integer)).DefaultValue = 3
                Columns.Add("PrintCaptions", GetType(Boolean)).DefaultValue = True
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As NarrativeInlineImagesOptionsRow
                Get
                    Return CType(Rows(Index), NarrativeInlineImagesOptionsRow)
                End Get
            End Property

            Public Function NewNarrativeInlineImagesOptionsRow() As NarrativeInlineImagesOptionsRow
                Return CType(NewRow(), NarrativeInlineImagesOptionsRow)
            End Function

            Public Sub AddNarrativeInlineImagesOptionsRow(ByVal Row As NarrativeInlineImagesOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New NarrativeInlineImagesOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(NarrativeInlineImagesOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New NarrativeInlineImagesOptionsDataTable
            End Function
        End Class

        Public Class NarrativeInlineImagesOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property ImagesPerRow() As Integer
                Get
                    Return CType(Me("ImagesPerRow"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("ImagesPerRow") = Value
                End Set
            End Property

            Public Property PrintCaptions() As Boolean
                Get
                    Return CType(Me("PrintCaptions"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("PrintCaptions") = Value
                End Set
            End Property
        End Class

        Public Class BuildingExpenseSummaryOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("BuildingExpenseSummaryOptions")
                Columns.Add("Print", GetType(Boolean)).DefaultValue = True
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As BuildingExpenseSummaryOptionsRow
                Get
                    Return CType(Rows(Index), BuildingExpenseSummaryOptionsRow)
                End Get
            End Property

            Public Function NewBuildingExpenseSummaryOptionsRow() As BuildingExpenseSummaryOptionsRow
                Return CType(NewRow(), BuildingExpenseSummaryOptionsRow)
            End Function

            Public Sub AddBuildingExpenseSummaryOptionsRow(ByVal Row As BuildingExpenseSummaryOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New BuildingExpenseSummaryOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(BuildingExpenseSummaryOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New BuildingExpenseSummaryOptionsDataTable
            End Function
        End Class

        Public Class BuildingExpenseSummaryOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property Print() As Boolean
                Get
                    Return CType(Me("Print"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("Print") = Value
                End Set
            End Property
        End Class

        Public Class AddendumPicturesOptionsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("AddendumPicturesOptions")
                Columns.Add("ImagesPerRow", GetType(Integer)).DefaultValue = 2
                Columns.Add("PrintCaptions", GetType(Boolean)).DefaultValue = True
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As AddendumPicturesOptionsRow
                Get
                    Return CType(Rows(Index), AddendumPicturesOptionsRow)
                End Get
            End Property

            Public Function NewAddendumPicturesOptionsRow() As AddendumPicturesOptionsRow
                Return CType(NewRow(), AddendumPicturesOptionsRow)
            End Function

            Public Sub AddAddendumPicturesOptionsRow(ByVal Row As AddendumPicturesOptionsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New AddendumPicturesOptionsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(AddendumPicturesOptionsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New AddendumPicturesOptionsDataTable
            End Function
        End Class

        Public Class AddendumPicturesOptionsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property ImagesPerRow() As Integer
                Get
                    Return CType(Me("ImagesPerRow"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("ImagesPerRow") = Value
                End Set
            End Property

            Public Property PrintCaptions() As Boolean
                Get
                    Return CType(Me("PrintCaptions"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("PrintCaptions") = Value
                End Set
            End Property
        End Class

    End Class

    ''' <summary>
    ''' The print formats (Settings\PrintFormats_System.xml, PrintFormats_User.xml): groups of formatted
    ''' report objects.
    ''' </summary>
    Public Class PrintFormatsDataSet
        Inherits System.Data.DataSet

        Public Sub New()
            DataSetName = "PrintFormatsDataSet"
            Tables.Add(New PrintFormatGroupsDataTable)
            Tables.Add(New PrintFormatObjectsDataTable)
            Relations.Add("PrintFormatGroups_to_PrintFormatObjects", PrintFormatGroups.Columns("Name"), PrintFormatObjects.Columns("PrintFormatGroup"), False)
        End Sub

        Public ReadOnly Property PrintFormatGroups() As PrintFormatGroupsDataTable
            Get
                Return CType(Tables("PrintFormatGroups"), PrintFormatGroupsDataTable)
            End Get
        End Property

        Public ReadOnly Property PrintFormatObjects() As PrintFormatObjectsDataTable
            Get
                Return CType(Tables("PrintFormatObjects"), PrintFormatObjectsDataTable)
            End Get
        End Property

        Public Class PrintFormatGroupsDataTable
            Inherits System.Data.DataTable
            Implements System.Collections.IEnumerable

            Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
                Return Rows.GetEnumerator()
            End Function

            Public Sub New()
                MyBase.New("PrintFormatGroups")
                Columns.Add("Name", GetType(String))
                Columns.Add("DisplayName", GetType(String)).DefaultValue = ""
                Columns.Add("Notes", GetType(String)).DefaultValue = ""
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As PrintFormatGroupsRow
                Get
                    Return CType(Rows(Index), PrintFormatGroupsRow)
                End Get
            End Property

            Public Function NewPrintFormatGroupsRow() As PrintFormatGroupsRow
                Return CType(NewRow(), PrintFormatGroupsRow)
            End Function

            Public Sub AddPrintFormatGroupsRow(ByVal Row As PrintFormatGroupsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New PrintFormatGroupsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(PrintFormatGroupsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New PrintFormatGroupsDataTable
            End Function
        End Class

        Public Class PrintFormatGroupsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property Name() As String
                Get
                    Return CType(Me("Name"), String)
                End Get
                Set(ByVal Value As String)
                    Me("Name") = Value
                End Set
            End Property

            Public Property DisplayName() As String
                Get
                    Return CType(Me("DisplayName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("DisplayName") = Value
                End Set
            End Property

            Public Property Notes() As String
                Get
                    Return CType(Me("Notes"), String)
                End Get
                Set(ByVal Value As String)
                    Me("Notes") = Value
                End Set
            End Property
        End Class

        Public Class PrintFormatObjectsDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("PrintFormatObjects")
                Columns.Add("PrintFormatGroup", GetType(String))
                Columns.Add("Name", GetType(String))
                Columns.Add("DisplayName", GetType(String)).DefaultValue = ""
                Columns.Add("FormatMask", GetType(Integer)).DefaultValue = 0
                Columns.Add("FontName", GetType(String)).DefaultValue = "Arial"
                Columns.Add("FontSize", GetType(Single)).DefaultValue = 10F
                Columns.Add("FontStyle", GetType(Integer)).DefaultValue = 0
                Columns.Add("ForeColor", GetType(String)).DefaultValue = "FF000000"
                Columns.Add("BackColor", GetType(String)).DefaultValue = "FFFFFFFF"
                Columns.Add("PaddingBefore", GetType(Single)).DefaultValue = 0F
                Columns.Add("PaddingAfter", GetType(Single)).DefaultValue = 0F
                Columns.Add("Alignment", GetType(Integer)).DefaultValue = 0
                Columns.Add("Visible", GetType(Boolean)).DefaultValue = True
                Columns.Add("Text", GetType(String)).DefaultValue = ""
                Columns.Add("Notes", GetType(String)).DefaultValue = ""
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As PrintFormatObjectsRow
                Get
                    Return CType(Rows(Index), PrintFormatObjectsRow)
                End Get
            End Property

            Public Function NewPrintFormatObjectsRow() As PrintFormatObjectsRow
                Return CType(NewRow(), PrintFormatObjectsRow)
            End Function

            Public Sub AddPrintFormatObjectsRow(ByVal Row As PrintFormatObjectsRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New PrintFormatObjectsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(PrintFormatObjectsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New PrintFormatObjectsDataTable
            End Function
        End Class

        Public Class PrintFormatObjectsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property PrintFormatGroup() As String
                Get
                    Return CType(Me("PrintFormatGroup"), String)
                End Get
                Set(ByVal Value As String)
                    Me("PrintFormatGroup") = Value
                End Set
            End Property

            Public Property Name() As String
                Get
                    Return CType(Me("Name"), String)
                End Get
                Set(ByVal Value As String)
                    Me("Name") = Value
                End Set
            End Property

            Public Property DisplayName() As String
                Get
                    Return CType(Me("DisplayName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("DisplayName") = Value
                End Set
            End Property

            Public Property FormatMask() As Integer
                Get
                    Return CType(Me("FormatMask"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("FormatMask") = Value
                End Set
            End Property

            Public Property FontName() As String
                Get
                    Return CType(Me("FontName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("FontName") = Value
                End Set
            End Property

            Public Property FontSize() As Single
                Get
                    Return CType(Me("FontSize"), Single)
                End Get
                Set(ByVal Value As Single)
                    Me("FontSize") = Value
                End Set
            End Property

            Public Property FontStyle() As FontStyle
                Get
                    Return CType(Me("FontStyle"), FontStyle)
                End Get
                Set(ByVal Value As FontStyle)
                    Me("FontStyle") = Value
                End Set
            End Property

            Public Property ForeColor() As String
                Get
                    Return CType(Me("ForeColor"), String)
                End Get
                Set(ByVal Value As String)
                    Me("ForeColor") = Value
                End Set
            End Property

            Public Property BackColor() As String
                Get
                    Return CType(Me("BackColor"), String)
                End Get
                Set(ByVal Value As String)
                    Me("BackColor") = Value
                End Set
            End Property

            Public Property PaddingBefore() As Single
                Get
                    Return CType(Me("PaddingBefore"), Single)
                End Get
                Set(ByVal Value As Single)
                    Me("PaddingBefore") = Value
                End Set
            End Property

            Public Property PaddingAfter() As Single
                Get
                    Return CType(Me("PaddingAfter"), Single)
                End Get
                Set(ByVal Value As Single)
                    Me("PaddingAfter") = Value
                End Set
            End Property

            Public Property Alignment() As Integer
                Get
                    Return CType(Me("Alignment"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("Alignment") = Value
                End Set
            End Property

            Public Property Visible() As Boolean
                Get
                    Return CType(Me("Visible"), Boolean)
                End Get
                Set(ByVal Value As Boolean)
                    Me("Visible") = Value
                End Set
            End Property

            Public Property _Text() As String
                Get
                    Return CType(Me("Text"), String)
                End Get
                Set(ByVal Value As String)
                    Me("Text") = Value
                End Set
            End Property

            Public Property Notes() As String
                Get
                    Return CType(Me("Notes"), String)
                End Get
                Set(ByVal Value As String)
                    Me("Notes") = Value
                End Set
            End Property
        End Class

    End Class

    ''' <summary>
    ''' The narratives, their pictures and the cost per unit of the buildings being printed, gathered
    ''' by BuildingReportDataAssembler (the inspection's totals merge one per building).
    ''' </summary>
    Public Class BuildingReportDataSet
        Inherits System.Data.DataSet

        Public Sub New()
            DataSetName = "BuildingReportDataSet"
            Tables.Add(New NarrativesDataTable)
            Tables.Add(New NarrativePicturesDataTable)
            Tables.Add(New EstimatesByUnitDataTable)
            Relations.Add("Narratives_to_NarrativePictures", Narratives.Columns("FigureSetID"), NarrativePictures.Columns("FigureSetID"), False)
        End Sub

        Public ReadOnly Property Narratives() As NarrativesDataTable
            Get
                Return CType(Tables("Narratives"), NarrativesDataTable)
            End Get
        End Property

        Public ReadOnly Property NarrativePictures() As NarrativePicturesDataTable
            Get
                Return CType(Tables("NarrativePictures"), NarrativePicturesDataTable)
            End Get
        End Property

        Public ReadOnly Property EstimatesByUnit() As EstimatesByUnitDataTable
            Get
                Return CType(Tables("EstimatesByUnit"), EstimatesByUnitDataTable)
            End Get
        End Property

        Public Class NarrativesDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("Narratives")
                With Columns.Add("RecordIndex", GetType(Integer))
                    .AutoIncrement = True
                    .AutoIncrementSeed = 0
                End With
                Columns.Add("BuildingIndex", GetType(Integer)).DefaultValue = 0
                Columns.Add("BuildingName", GetType(String)).DefaultValue = ""
                Columns.Add("UnitIndex", GetType(Integer)).DefaultValue = 0
                Columns.Add("UnitName", GetType(String)).DefaultValue = ""
                Columns.Add("DivisionName", GetType(String)).DefaultValue = ""
                Columns.Add("SectionName", GetType(String)).DefaultValue = ""
                Columns.Add("CategoryName", GetType(String)).DefaultValue = ""
                Columns.Add("ComponentName", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativeTypeName", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativeIndex", GetType(Integer)).DefaultValue = 0
                Columns.Add("NarrativeLineNumber", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativeSummary", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativeFullText", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativePicturesOrderFileName", GetType(String)).DefaultValue = ""
                Columns.Add("CostPerUnit", GetType(Double)).DefaultValue = 0R
                Columns.Add("Units", GetType(Single)).DefaultValue = 0F
                Columns.Add("TotalCost", GetType(Double)).DefaultValue = 0R
                Columns.Add("FigureSetID", GetType(Integer)).DefaultValue = 0
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As NarrativesRow
                Get
                    Return CType(Rows(Index), NarrativesRow)
                End Get
            End Property

            Public Function NewNarrativesRow() As NarrativesRow
                Return CType(NewRow(), NarrativesRow)
            End Function

            Public Sub AddNarrativesRow(ByVal Row As NarrativesRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New NarrativesRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(NarrativesRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New NarrativesDataTable
            End Function
        End Class

        Public Class NarrativesRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property RecordIndex() As Integer
                Get
                    Return CType(Me("RecordIndex"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("RecordIndex") = Value
                End Set
            End Property

            Public Property BuildingIndex() As Integer
                Get
                    Return CType(Me("BuildingIndex"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("BuildingIndex") = Value
                End Set
            End Property

            Public Property BuildingName() As String
                Get
                    Return CType(Me("BuildingName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("BuildingName") = Value
                End Set
            End Property

            Public Property UnitIndex() As Integer
                Get
                    Return CType(Me("UnitIndex"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("UnitIndex") = Value
                End Set
            End Property

            Public Property UnitName() As String
                Get
                    Return CType(Me("UnitName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("UnitName") = Value
                End Set
            End Property

            Public Property DivisionName() As String
                Get
                    Return CType(Me("DivisionName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("DivisionName") = Value
                End Set
            End Property

            Public Property SectionName() As String
                Get
                    Return CType(Me("SectionName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("SectionName") = Value
                End Set
            End Property

            Public Property CategoryName() As String
                Get
                    Return CType(Me("CategoryName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("CategoryName") = Value
                End Set
            End Property

            Public Property ComponentName() As String
                Get
                    Return CType(Me("ComponentName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("ComponentName") = Value
                End Set
            End Property

            Public Property NarrativeTypeName() As String
                Get
                    Return CType(Me("NarrativeTypeName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeTypeName") = Value
                End Set
            End Property

            Public Property NarrativeIndex() As Integer
                Get
                    Return CType(Me("NarrativeIndex"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("NarrativeIndex") = Value
                End Set
            End Property

            Public Property NarrativeLineNumber() As String
                Get
                    Return CType(Me("NarrativeLineNumber"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeLineNumber") = Value
                End Set
            End Property

            Public Property NarrativeSummary() As String
                Get
                    Return CType(Me("NarrativeSummary"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeSummary") = Value
                End Set
            End Property

            Public Property NarrativeFullText() As String
                Get
                    Return CType(Me("NarrativeFullText"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeFullText") = Value
                End Set
            End Property

            Public Property NarrativePicturesOrderFileName() As String
                Get
                    Return CType(Me("NarrativePicturesOrderFileName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativePicturesOrderFileName") = Value
                End Set
            End Property

            Public Property CostPerUnit() As Double
                Get
                    Return CType(Me("CostPerUnit"), Double)
                End Get
                Set(ByVal Value As Double)
                    Me("CostPerUnit") = Value
                End Set
            End Property

            Public Property Units() As Single
                Get
                    Return CType(Me("Units"), Single)
                End Get
                Set(ByVal Value As Single)
                    Me("Units") = Value
                End Set
            End Property

            Public Property TotalCost() As Double
                Get
                    Return CType(Me("TotalCost"), Double)
                End Get
                Set(ByVal Value As Double)
                    Me("TotalCost") = Value
                End Set
            End Property

            Public Property FigureSetID() As Integer
                Get
                    Return CType(Me("FigureSetID"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("FigureSetID") = Value
                End Set
            End Property
        End Class

        Public Class NarrativePicturesDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("NarrativePictures")
                With Columns.Add("RecordIndex", GetType(Integer))
                    .AutoIncrement = True
                    .AutoIncrementSeed = 0
                End With
                Columns.Add("NarrativeLineNumber", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativeTypeName", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativeSummary", GetType(String)).DefaultValue = ""
                Columns.Add("NarrativeFullText", GetType(String)).DefaultValue = ""
                Columns.Add("FigureSetID", GetType(Integer)).DefaultValue = 0
                Columns.Add("FigureID", GetType(Integer)).DefaultValue = 0
                Columns.Add("Caption", GetType(String)).DefaultValue = ""
                Columns.Add("FileName", GetType(String)).DefaultValue = ""
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As NarrativePicturesRow
                Get
                    Return CType(Rows(Index), NarrativePicturesRow)
                End Get
            End Property

            Public Function NewNarrativePicturesRow() As NarrativePicturesRow
                Return CType(NewRow(), NarrativePicturesRow)
            End Function

            Public Sub AddNarrativePicturesRow(ByVal Row As NarrativePicturesRow)
                Rows.Add(Row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New NarrativePicturesRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(NarrativePicturesRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New NarrativePicturesDataTable
            End Function
        End Class

        Public Class NarrativePicturesRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property RecordIndex() As Integer
                Get
                    Return CType(Me("RecordIndex"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("RecordIndex") = Value
                End Set
            End Property

            Public Property NarrativeLineNumber() As String
                Get
                    Return CType(Me("NarrativeLineNumber"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeLineNumber") = Value
                End Set
            End Property

            Public Property NarrativeTypeName() As String
                Get
                    Return CType(Me("NarrativeTypeName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeTypeName") = Value
                End Set
            End Property

            Public Property NarrativeSummary() As String
                Get
                    Return CType(Me("NarrativeSummary"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeSummary") = Value
                End Set
            End Property

            Public Property NarrativeFullText() As String
                Get
                    Return CType(Me("NarrativeFullText"), String)
                End Get
                Set(ByVal Value As String)
                    Me("NarrativeFullText") = Value
                End Set
            End Property

            Public Property FigureSetID() As Integer
                Get
                    Return CType(Me("FigureSetID"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("FigureSetID") = Value
                End Set
            End Property

            Public Property FigureID() As Integer
                Get
                    Return CType(Me("FigureID"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("FigureID") = Value
                End Set
            End Property

            Public Property Caption() As String
                Get
                    Return CType(Me("Caption"), String)
                End Get
                Set(ByVal Value As String)
                    Me("Caption") = Value
                End Set
            End Property

            Public Property FileName() As String
                Get
                    Return CType(Me("FileName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("FileName") = Value
                End Set
            End Property
        End Class

        Public Class EstimatesByUnitDataTable
            Inherits System.Data.DataTable

            Public Sub New()
                MyBase.New("EstimatesByUnit")
                Columns.Add("BuildingIndex", GetType(Integer)).DefaultValue = 0
                Columns.Add("BuildingName", GetType(String)).DefaultValue = ""
                Columns.Add("UnitIndex", GetType(Integer)).DefaultValue = 0
                Columns.Add("UnitName", GetType(String)).DefaultValue = ""
                Columns.Add("TotalCost", GetType(Double)).DefaultValue = 0R
            End Sub

            Default Public ReadOnly Property Item(ByVal Index As Integer) As EstimatesByUnitRow
                Get
                    Return CType(Rows(Index), EstimatesByUnitRow)
                End Get
            End Property

            Public Function NewEstimatesByUnitRow() As EstimatesByUnitRow
                Return CType(NewRow(), EstimatesByUnitRow)
            End Function

            Public Sub AddEstimatesByUnitRow(ByVal Row As EstimatesByUnitRow)
                Rows.Add(Row)
            End Sub

            Public Sub AddEstimatesByUnitRow(ByVal BuildingIndex As Integer, ByVal BuildingName As String, ByVal UnitIndex As Integer, ByVal UnitName As String, ByVal TotalCost As Double)
                Rows.Add(BuildingIndex, BuildingName, UnitIndex, UnitName, TotalCost)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New EstimatesByUnitRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(EstimatesByUnitRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New EstimatesByUnitDataTable
            End Function
        End Class

        Public Class EstimatesByUnitRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public Property BuildingIndex() As Integer
                Get
                    Return CType(Me("BuildingIndex"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("BuildingIndex") = Value
                End Set
            End Property

            Public Property BuildingName() As String
                Get
                    Return CType(Me("BuildingName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("BuildingName") = Value
                End Set
            End Property

            Public Property UnitIndex() As Integer
                Get
                    Return CType(Me("UnitIndex"), Integer)
                End Get
                Set(ByVal Value As Integer)
                    Me("UnitIndex") = Value
                End Set
            End Property

            Public Property UnitName() As String
                Get
                    Return CType(Me("UnitName"), String)
                End Get
                Set(ByVal Value As String)
                    Me("UnitName") = Value
                End Set
            End Property

            Public Property TotalCost() As Double
                Get
                    Return CType(Me("TotalCost"), Double)
                End Get
                Set(ByVal Value As Double)
                    Me("TotalCost") = Value
                End Set
            End Property
        End Class

    End Class

End Namespace
