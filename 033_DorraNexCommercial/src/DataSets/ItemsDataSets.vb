Option Compare Text
Option Strict Off
Option Explicit On

Namespace DataSets
    ''' <summary>
    ''' The typed DataSets of the inspection item collections. Each holds one "items" table, written
    ''' to and read from the collection's .order file; Key, Name and ReadOnly as in LibrariesDataSet,
    ''' then the columns that the item classes read and write.
    ''' </summary>
    Public MustInherit Class ItemsDataSetBase
        Inherits System.Data.DataSet

        Protected Sub New(ByVal Name As String, ByVal Table As System.Data.DataTable, ByVal ParamArray Columns() As Object)
            DataSetName = Name
            Locale = New System.Globalization.CultureInfo("en-US")
            CaseSensitive = False
            Table.TableName = "items"
            With Table.Columns
                .Add("Key", GetType(String)).AllowDBNull = False
                .Add("Name", GetType(String))
                .Add("ReadOnly", GetType(Boolean)).DefaultValue = False
                ' Columns come in pairs: name, type.
                For i As Integer = 0 To Columns.Length - 1 Step 2
                    Dim Col As System.Data.DataColumn = .Add(CStr(Columns(i)), CType(Columns(i + 1), System.Type))
                    ' New rows read False or an empty string rather than DBNull.
                    If Col.DataType Is GetType(Boolean) Then Col.DefaultValue = False
                    If Col.DataType Is GetType(String) Then Col.DefaultValue = String.Empty
                Next
            End With
            Table.PrimaryKey = New System.Data.DataColumn() {Table.Columns("Key")}
            Tables.Add(Table)
        End Sub
    End Class

    Public Class InspectionsDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("InspectionsDataSet", New itemsDataTable, _
                       "library_name", GetType(String), "last_accessed", GetType(DateTime), _
                       "Address", GetType(String), "City", GetType(String), "State", GetType(String), "Zip", GetType(String), _
                       "date_started", GetType(String), "date_completed", GetType(String), "is_completed", GetType(String), "use_times", GetType(String), _
                       "present_at_inspection", GetType(String), "fee_amount", GetType(String), "fee_tax", GetType(String), _
                       "status", GetType(String), "comment", GetType(String))
        End Sub

        Public ReadOnly Property items() As itemsDataTable
            Get
                Return CType(Tables("items"), itemsDataTable)
            End Get
        End Property

        Public Class itemsDataTable
            Inherits System.Data.DataTable

            Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
                Return New itemsRow(builder)
            End Function

            Protected Overrides Function GetRowType() As System.Type
                Return GetType(itemsRow)
            End Function

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New itemsDataTable
            End Function
        End Class

        Public Class itemsRow
            Inherits System.Data.DataRow

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            ' A DBNull cell reads as an empty string.
            Public Property status() As String
                Get
                    Return Me("status") & String.Empty
                End Get
                Set(ByVal Value As String)
                    Me("status") = Value
                End Set
            End Property

            Public Property Comment() As String
                Get
                    Return Me("comment") & String.Empty
                End Get
                Set(ByVal Value As String)
                    Me("comment") = Value
                End Set
            End Property
        End Class
    End Class

    Public Class BuildingsDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("BuildingsDataSet", New System.Data.DataTable, _
                       "Selected", GetType(Boolean), "inspectors", GetType(String), "floors", GetType(String), "style", GetType(String), _
                       "structure_orientation", GetType(String), "construction_type", GetType(String), "approx_year_built", GetType(String), _
                       "approx_area", GetType(String), "weather_conditions", GetType(String), "temperature", GetType(String), _
                       "humidity", GetType(String), "PictureFileName", GetType(String))
        End Sub
    End Class

    Public Class UnitsDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("UnitsDataSet", New System.Data.DataTable, "Selected", GetType(Boolean))
        End Sub
    End Class

    Public Class DivisionsDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("DivisionsDataSet", New System.Data.DataTable, "Selected", GetType(Boolean))
        End Sub
    End Class

    Public Class SectionsDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("SectionsDataSet", New System.Data.DataTable, "Selected", GetType(Boolean))
        End Sub
    End Class

    Public Class CategoriesDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("CategoriesDataSet", New System.Data.DataTable, "Selected", GetType(Boolean))
        End Sub
    End Class

    Public Class ComponentsDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("ComponentsDataSet", New System.Data.DataTable, "Selected", GetType(Boolean))
        End Sub
    End Class

    Public Class NarrativesDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("NarrativesDataSet", New System.Data.DataTable, _
                       "Selected", GetType(Boolean), "Narrative_Type", GetType(String), "summary", GetType(String), _
                       "full_text", GetType(String), "units", GetType(Single), "cost_per_unit", GetType(Single))
        End Sub
    End Class

    Public Class ContractsDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("ContractsDataSet", New System.Data.DataTable, "Selected", GetType(Boolean))
        End Sub
    End Class

    Public Class UserFormsDataSet
        Inherits ItemsDataSetBase
        Public Sub New()
            MyBase.New("UserFormsDataSet", New System.Data.DataTable, "Selected", GetType(Boolean))
        End Sub
    End Class
End Namespace
