Option Compare Text
Option Strict Off
Option Explicit On

Namespace DataSets
    ''' <summary>
    ''' The typed DataSets of the inspection item collections. Each holds one "items" table, written
    ''' to and read from the collection's .order file; Key, Name and ReadOnly as in LibrariesDataSet,
    ''' then the columns that the item classes read and write. Their itemsRow gives the report
    ''' assemblers (DorraNex.Commercial.Printing) typed access.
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
                .Add("Name", GetType(String)).DefaultValue = String.Empty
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

    ''' <summary>
    ''' The items table of a typed DataSet: its rows are TRow, the DataSet's itemsRow.
    ''' </summary>
    Public Class ItemsDataTable(Of TRow As ItemsRowBase)
        Inherits System.Data.DataTable

        Default Public ReadOnly Property Item(ByVal Index As Integer) As TRow
            Get
                Return CType(Rows(Index), TRow)
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic, Nothing, New Object() {builder}, Nothing), TRow)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(TRow)
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ItemsDataTable(Of TRow)
        End Function
    End Class

    ''' <summary>
    ''' The columns every item row has (Selected only where the item kind keeps one).
    ''' </summary>
    Public Class ItemsRowBase
        Inherits System.Data.DataRow

        Protected Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public ReadOnly Property key() As String
            Get
                Return CStr(Me("Key"))
            End Get
        End Property

        Public ReadOnly Property name() As String
            Get
                Return Me("Name") & String.Empty
            End Get
        End Property

        Public ReadOnly Property selected() As Boolean
            Get
                Return CBool(Me("Selected"))
            End Get
        End Property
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
            Inherits ItemsDataTable(Of itemsRow)

            Protected Overrides Function CreateInstance() As System.Data.DataTable
                Return New itemsDataTable
            End Function
        End Class

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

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
            MyBase.New("BuildingsDataSet", New ItemsDataTable(Of itemsRow), _
                       "Selected", GetType(Boolean), "inspectors", GetType(String), "floors", GetType(String), "style", GetType(String), _
                       "structure_orientation", GetType(String), "construction_type", GetType(String), "approx_year_built", GetType(String), _
                       "approx_area", GetType(String), "weather_conditions", GetType(String), "temperature", GetType(String), _
                       "humidity", GetType(String), "PictureFileName", GetType(String), _
                       "Address", GetType(String), "City", GetType(String), "State", GetType(String), "Zip", GetType(String))
            ' A new building is selected for printing, as BuildingsCollection.RefreshData takes an unset one.
            Tables("items").Columns("Selected").DefaultValue = True
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public ReadOnly Property PictureFileName() As String
                Get
                    Return Me("PictureFileName") & String.Empty
                End Get
            End Property

            Public ReadOnly Property Inspectors() As String
                Get
                    Return Me("Inspectors") & String.Empty
                End Get
            End Property

            Public ReadOnly Property address() As String
                Get
                    Return Me("address") & String.Empty
                End Get
            End Property

            Public ReadOnly Property city() As String
                Get
                    Return Me("city") & String.Empty
                End Get
            End Property

            Public ReadOnly Property state() As String
                Get
                    Return Me("state") & String.Empty
                End Get
            End Property

            Public ReadOnly Property zip() As String
                Get
                    Return Me("zip") & String.Empty
                End Get
            End Property

            Public ReadOnly Property floors() As String
                Get
                    Return Me("floors") & String.Empty
                End Get
            End Property

            Public ReadOnly Property style() As String
                Get
                    Return Me("style") & String.Empty
                End Get
            End Property

            Public ReadOnly Property structure_orientation() As String
                Get
                    Return Me("structure_orientation") & String.Empty
                End Get
            End Property

            Public ReadOnly Property construction_type() As String
                Get
                    Return Me("construction_type") & String.Empty
                End Get
            End Property

            Public ReadOnly Property approx_year_built() As String
                Get
                    Return Me("approx_year_built") & String.Empty
                End Get
            End Property

            Public ReadOnly Property approx_area() As String
                Get
                    Return Me("approx_area") & String.Empty
                End Get
            End Property

            Public ReadOnly Property weather_conditions() As String
                Get
                    Return Me("weather_conditions") & String.Empty
                End Get
            End Property

            Public ReadOnly Property temperature() As String
                Get
                    Return Me("temperature") & String.Empty
                End Get
            End Property

            Public ReadOnly Property humidity() As String
                Get
                    Return Me("humidity") & String.Empty
                End Get
            End Property
        End Class
    End Class

    Public Class UnitsDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("UnitsDataSet", New ItemsDataTable(Of itemsRow), "Selected", GetType(Boolean))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub
        End Class
    End Class

    Public Class DivisionsDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("DivisionsDataSet", New ItemsDataTable(Of itemsRow), "Selected", GetType(Boolean))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub
        End Class
    End Class

    Public Class SectionsDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("SectionsDataSet", New ItemsDataTable(Of itemsRow), "Selected", GetType(Boolean))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub
        End Class
    End Class

    Public Class CategoriesDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("CategoriesDataSet", New ItemsDataTable(Of itemsRow), "Selected", GetType(Boolean))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub
        End Class
    End Class

    Public Class ComponentsDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("ComponentsDataSet", New ItemsDataTable(Of itemsRow), "Selected", GetType(Boolean))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub
        End Class
    End Class

    Public Class NarrativesDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("NarrativesDataSet", New ItemsDataTable(Of itemsRow), _
                       "Selected", GetType(Boolean), "Narrative_Type", GetType(String), "summary", GetType(String), _
                       "full_text", GetType(String), "units", GetType(Single), "cost_per_unit", GetType(Single))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub

            Public ReadOnly Property summary() As String
                Get
                    Return Me("summary") & String.Empty
                End Get
            End Property

            Public ReadOnly Property full_text() As String
                Get
                    Return Me("full_text") & String.Empty
                End Get
            End Property

            Public ReadOnly Property Narrative_Type() As String
                Get
                    Return Me("Narrative_Type") & String.Empty
                End Get
            End Property

            Public ReadOnly Property units() As Single
                Get
                    Return CSng(Me("units"))
                End Get
            End Property

            Public ReadOnly Property cost_per_unit() As Single
                Get
                    Return CSng(Me("cost_per_unit"))
                End Get
            End Property

            Public Function IsunitsNull() As Boolean
                Return IsNull("units")
            End Function

            Public Function Iscost_per_unitNull() As Boolean
                Return IsNull("cost_per_unit")
            End Function
        End Class
    End Class

    Public Class ContractsDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("ContractsDataSet", New ItemsDataTable(Of itemsRow), "Selected", GetType(Boolean))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub
        End Class
    End Class

    Public Class UserFormsDataSet
        Inherits ItemsDataSetBase

        Public Sub New()
            MyBase.New("UserFormsDataSet", New ItemsDataTable(Of itemsRow), "Selected", GetType(Boolean))
        End Sub

        Public Class itemsRow
            Inherits ItemsRowBase

            Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
                MyBase.New(rb)
            End Sub
        End Class
    End Class
End Namespace
