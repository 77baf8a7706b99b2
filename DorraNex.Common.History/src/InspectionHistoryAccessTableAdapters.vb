Option Compare Text
Option Strict Off
Option Explicit On

Namespace InspectionHistoryAccessTableAdapters

    ''' <summary>
    ''' The InspectionHistory table; reading and saving rows is DorraNex.Common's TableAdapterBase.
    ''' Address, date and inspectors are virtual columns (kept in VirtualColumnsXML), so the
    ''' filter is applied to the rows as read.
    ''' </summary>
    Public Class InspectionHistoryTableAdapter
        Inherits DorraNex.Common.DAL.TableAdapterBase(Of InspectionHistoryAccess.InspectionHistoryDataTable)
        Public Sub New()
            MyBase.New("InspectionHistory")
        End Sub
        Protected Overrides Function NewConnection() As System.Data.SqlClient.SqlConnection
            Return New System.Data.SqlClient.SqlConnection(My.MySettings.Default.MainConnectionString)
        End Function

        ''' <summary>
        ''' The panel edits and deletes only "History" entries; an entry whose inspection is still
        ''' in the database is "Current" (EditHistory, DeleteHistory).
        ''' </summary>
        Private Const StatusSQL As String = "SELECT h.[ID], h.[Inspection_ID], h.[Name], h.[ClientName], h.[Contacts], " & _
            "CASE WHEN EXISTS (SELECT 1 FROM [Inspections] i WHERE i.[ID] = h.[Inspection_ID]) THEN 'Current' ELSE 'History' END AS [Status], " & _
            "h.[VirtualColumnsXML] FROM [InspectionHistory] h"

        ''' <summary>The table is made with its expressions (Total), as the typed DataSet makes its own.</summary>
        Public Overrides Function GetData() As InspectionHistoryAccess.InspectionHistoryDataTable
            Dim Table As New InspectionHistoryAccess.InspectionHistoryDataTable(True)
            Fill(Table, StatusSQL)
            Return Table
        End Function

        Public Overrides Function Fill(ByVal Table As InspectionHistoryAccess.InspectionHistoryDataTable) As Integer
            Table.Clear()
            Return Fill(Table, StatusSQL)
        End Function

        ''' <summary>Fill always starts from an empty table.</summary>
        Public Property ClearBeforeFill() As Boolean = True

        ''' <summary>The distinct values of a stored column, in that column.</summary>
        Public Function GetDataByColumnName(ByVal ColumnName As String) As InspectionHistoryAccess.InspectionHistoryDataTable
            Return Fill(String.Format("SELECT DISTINCT [{0}] FROM [InspectionHistory] ORDER BY [{0}]", ColumnName))
        End Function

        ''' <summary>
        ''' The distinct values of a virtual column, read from VirtualColumnsXML as SqlType, in a
        ''' column named Column1.
        ''' </summary>
        Public Function GetDataByXMLColumn(ByVal ColumnName As String, ByVal SqlType As String) As InspectionHistoryAccess.InspectionHistoryDataTable
            Dim Value As String = String.Format("[VirtualColumnsXML].value('(/xml/field[@name=""{0}""])[1]', '{1}')", ColumnName.ToLower(), SqlType)
            Return Fill(String.Format("SELECT DISTINCT {0} FROM [InspectionHistory] WHERE {0} IS NOT NULL ORDER BY 1", Value))
        End Function

        ''' <summary>The earliest date of inspection, or Date.MinValue when there is none.</summary>
        Public Function GetFirstDateOfInspection() As Date
            Dim First As Date = Date.MinValue
            For Each Row As InspectionHistoryAccess.InspectionHistoryRow In GetData().Rows
                If Not Row.IsNull("DateOfInspection") AndAlso (First = Date.MinValue OrElse Row.DateOfInspection < First) Then First = Row.DateOfInspection
            Next
            Return First
        End Function

        ''' <summary>
        ''' Fills Table with the entries that pass every filter given (Nothing leaves one out): name,
        ''' city, state and zip equal; client, contact and inspector contained; date of inspection
        ''' within StartDate..EndDate. Returns the number of rows kept.
        ''' </summary>
        Public Function FillByFilter(ByVal Table As InspectionHistoryAccess.InspectionHistoryDataTable, ByVal Name As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ClientName As String, ByVal Contact As String, ByVal Inspector As String, ByVal StartDate As Date?, ByVal EndDate As Date?) As Integer
            ' The entries are chosen from a table of their own: a grid bound to Table (the history
            ' panel's) sees only the rows kept arrive, not each of the others leave.
            Table.Clear()
            For Each Row As InspectionHistoryAccess.InspectionHistoryRow In GetData().Rows
                If IsEqual(Row, "Name", Name) AndAlso IsEqual(Row, "AddressCity", City) AndAlso IsEqual(Row, "AddressState", State) AndAlso IsEqual(Row, "AddressZip", Zip) _
                        AndAlso Contains(Row, "ClientName", ClientName) AndAlso Contains(Row, "Contacts", Contact) AndAlso Contains(Row, "Inspectors", Inspector) _
                        AndAlso InRange(Row, StartDate, EndDate) Then
                    Table.ImportRow(Row)
                End If
            Next
            Return Table.Rows.Count
        End Function

        Private Shared Function IsEqual(ByVal Row As DataRow, ByVal Column As String, ByVal Value As String) As Boolean
            Return Value Is Nothing OrElse (Not Row.IsNull(Column) AndAlso CStr(Row(Column)) = Value)
        End Function

        Private Shared Function Contains(ByVal Row As DataRow, ByVal Column As String, ByVal Value As String) As Boolean
            Return Value Is Nothing OrElse (Not Row.IsNull(Column) AndAlso CStr(Row(Column)) Like "*" & Value & "*")
        End Function

        Private Shared Function InRange(ByVal Row As DataRow, ByVal StartDate As Date?, ByVal EndDate As Date?) As Boolean
            If Row.IsNull("DateOfInspection") Then Return Not (StartDate.HasValue OrElse EndDate.HasValue)
            Dim Day As Date = CDate(Row("DateOfInspection")).Date
            Return (Not StartDate.HasValue OrElse Day >= StartDate.Value) AndAlso (Not EndDate.HasValue OrElse Day <= EndDate.Value)
        End Function
    End Class

End Namespace
