Option Compare Text
Option Strict Off
Option Explicit On

Namespace DataSets
''' <summary>
''' Typed data set holding one table, ProbableCosts: one line per probable cost, with its type,
''' description, units and unit cost; TotalCost is computed as Units * UnitCost.
''' </summary>
<System.Serializable(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class ProbableCostsDataSet
    Inherits System.Data.DataSet

    Private tableProbableCosts As ProbableCostsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ProbableCostsDataSet"
        tableProbableCosts = New ProbableCostsDataTable()
        Me.Tables.Add(tableProbableCosts)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Me.New()
        Me.GetSerializationData(info, context)
    End Sub

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ProbableCosts() As ProbableCostsDataTable
        Get
            Return tableProbableCosts
        End Get
    End Property

    Public Class ProbableCostsDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("ProbableCosts")
            Columns.Add("Type", GetType(String))
            Columns.Add("Description", GetType(String))
            Columns.Add("Units", GetType(Single)).DefaultValue = 0
            Columns.Add("UnitCost", GetType(Single)).DefaultValue = 0
            Columns.Add("TotalCost", GetType(Single), "Units * UnitCost")
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ProbableCostsRow
            Get
                Return CType(Me.Rows(index), ProbableCostsRow)
            End Get
        End Property

        ''' <summary>
        ''' TotalCost is computed, so the value passed for it is not stored.
        ''' </summary>
        Public Function AddProbableCostsRow(ByVal Type As String, ByVal Description As String, ByVal Units As Single, ByVal UnitCost As Single, ByVal TotalCost As Single) As ProbableCostsRow
            Dim row As ProbableCostsRow = CType(Me.NewRow(), ProbableCostsRow)
            row.ItemArray = New Object() {Type, Description, Units, UnitCost, Nothing}
            Me.Rows.Add(row)
            Return row
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProbableCostsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProbableCostsRow)
        End Function

        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProbableCostsDataTable()
        End Function
    End Class

    Public Class ProbableCostsRow
        Inherits System.Data.DataRow

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Type() As String
            Get
                Return Me("Type") & ""
            End Get
            Set(ByVal value As String)
                Me("Type") = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me("Description") & ""
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property

        Public Property Units() As Single
            Get
                Return CSng(Me("Units"))
            End Get
            Set(ByVal value As Single)
                Me("Units") = value
            End Set
        End Property

        Public Property UnitCost() As Single
            Get
                Return CSng(Me("UnitCost"))
            End Get
            Set(ByVal value As Single)
                Me("UnitCost") = value
            End Set
        End Property

        Public ReadOnly Property TotalCost() As Single
            Get
                Return CSng(Me("TotalCost"))
            End Get
        End Property
    End Class

End Class
End Namespace
