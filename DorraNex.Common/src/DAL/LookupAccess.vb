' Presents the lookup values of one lookup type as a typed collection. A shared table of every
' lookup type is filled once, and each instance must find its key there before loading only that
' type's values.
Namespace DAL
Partial Class LookupAccess
    Partial Class LookupValuesDataTable
    End Class

    Public Class LookupCollection
        Inherits Collections.IVTypedRootCollection(Of LookupValuesDataTable, LookupValuesRow, LookupAccessTableAdapters.LookupValuesTableAdapter)

        Public Shared ReadOnly LookupTypes As New LookupTypesDataTable
        Public ReadOnly LookupTypeKey As String
        Public ReadOnly LookupTypeName As String

        ''' <summary>
        ''' A failure here surfaces when the class is first used and blocks every instance.
        ''' </summary>
        Shared Sub New()
            Dim TA As New LookupAccessTableAdapters.LookupTypesTableAdapter
            TA.Fill(LookupTypes)
        End Sub

        Public Sub New(ByVal LookupTypeKey As String)
            Me.New(LookupTypeKey, True)
        End Sub

        Public Sub New(ByVal LookupTypeKey As String, ByVal LoadOnInit As Boolean)
            MyBase.New("Lookup List Item", "Lookup List Items", "Lookup List Item's", "LookupListItem")
            Me.LookupTypeKey = LookupTypeKey
            Dim LUTRow As LookupTypesRow = LookupTypes.FindByKey(LookupTypeKey)
            ' Unknown keys throw before anything loads, so LookupTypeName is always set.
            If LUTRow Is Nothing Then Throw New Exception("Lookup Type Not Found")
            LookupTypeName = LUTRow.Name
            If LoadOnInit Then Load(True)
        End Sub

        Public Overrides Sub Load(Optional ByVal SuppressCurrentIDChangedOnce As Boolean = False)
            ' Change notification stays off while the table and data source are replaced;
            ' afterwards the position is only recorded, or a change is raised.
            SuppressCurrentIDChanged = True
            _DataTable = TableAdapter.GetDataByType(LookupTypeKey)
            DoPostLoadProcess()
            DataSource = _DataTable
            SuppressCurrentIDChanged = False
            If SuppressCurrentIDChangedOnce Then
                MarkPrevLocation()
            Else
                CheckIfCurrentIDChanged()
            End If
        End Sub

        Public Overrides Sub AddRow(ByVal Value As LookupValuesRow)
            ' Stamps the type key before the base adds the row, so callers need not set it.
            Value.LookupType_Key = LookupTypeKey
            MyBase.AddRow(Value)
        End Sub
    End Class

End Class
End Namespace
