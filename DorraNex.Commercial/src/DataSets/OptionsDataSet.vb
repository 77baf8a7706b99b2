Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' The options file (Settings\CommonOptions.dat) that the file-based Options class (DorraNex.Common Options.vb,
''' built in this assembly) reads and writes: one CommonOptions row. Only the option that the
''' Commercial program reads is a column: the height at which the company logo prints.
''' </summary>
Public Class OptionsDataSet
    Inherits System.Data.DataSet

    Public Sub New()
        DataSetName = "OptionsDataSet"
        Dim T As New CommonOptionsDataTable
        ' Inches, as the report's logo picture takes it.
        T.Columns.Add("CompanyLogoPrintHeight", GetType(Single)).DefaultValue = 1.0F
        Tables.Add(T)
    End Sub

    Public ReadOnly Property CommonOptions() As CommonOptionsDataTable
        Get
            Return CType(Tables("CommonOptions"), CommonOptionsDataTable)
        End Get
    End Property

    Public Class CommonOptionsDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("CommonOptions")
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As CommonOptionsRow
            Get
                Return CType(Rows(Index), CommonOptionsRow)
            End Get
        End Property

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CommonOptionsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CommonOptionsRow)
        End Function
    End Class

    Public Class CommonOptionsRow
        Inherits System.Data.DataRow

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CompanyLogoPrintHeight() As Single
            Get
                Return CSng(Me("CompanyLogoPrintHeight"))
            End Get
            Set(ByVal Value As Single)
                Me("CompanyLogoPrintHeight") = Value
            End Set
        End Property
    End Class
End Class
