Imports System.Data
Imports NUnit.Framework

Namespace BriroZoFramework
    ''' <summary>
    ''' BriroZo.Utils.Data (with the members of the old top-level class Data) moves rows in the lists of
    ''' DorraNex.Commercial.Controls, DorraNex.Commercial.Printing and BriroZo.Controls, finds rows by key or name for DorraNex.Common.Controls, DorraNex.Commercial and DorraNex.Common and fills the one-row option
    ''' tables of DorraNex.Commercial.Printing and DorraNex.Common.
    ''' </summary>
    <TestFixture()> Public Class DataRowsTests

        Private Shared Function Table(ByVal ParamArray Names() As String) As DataTable
            Dim T As New DataTable("Items")
            T.Columns.Add("Name", GetType(String))
            For Each N As String In Names
                T.Rows.Add(N)
            Next
            T.AcceptChanges()
            Return T
        End Function

        Private Shared Function NamesOf(ByVal T As DataTable) As String
            Return String.Join(",", T.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Name"))))
        End Function

        <Test()> Public Sub InitFirstRowAddsAndReturnsTheRowWithDefaults()
            Dim T As New DataTable("Options")
            T.Columns.Add("Copies", GetType(Integer)).DefaultValue = 1
            T.Columns.Add("Title", GetType(String)).DefaultValue = "Report"

            Dim Row As DataRow = BriroZo.Utils.Data.InitFirstRow(T)

            Assert.AreEqual(1, T.Rows.Count)
            Assert.AreSame(T.Rows(0), Row)
            Assert.AreEqual(1, Row("Copies"))
            Assert.AreEqual("Report", Row("Title"))
        End Sub

        <Test()> Public Sub InitFirstRowFillsOnlyTheNullFieldsOfTheExistingRow()
            Dim T As New DataTable("Options")
            T.Columns.Add("Copies", GetType(Integer)).DefaultValue = 1
            T.Columns.Add("Title", GetType(String)).DefaultValue = "Report"
            T.Rows.Add(3, DBNull.Value)

            Dim Row As DataRow = BriroZo.Utils.Data.InitFirstRow(T)

            Assert.AreEqual(1, T.Rows.Count)
            Assert.AreEqual(3, Row("Copies"))
            Assert.AreEqual("Report", Row("Title"))
        End Sub

        <Test()> Public Sub MoveRowPutsTheRowAtThePositionInTheShortenedTable()
            Dim T As DataTable = Table("a", "b", "c", "d", "e")

            Dim NewPos As Integer = BriroZo.Utils.Data.MoveRow(T, 1, 3)

            Assert.AreEqual(3, NewPos)
            Assert.AreEqual("a,c,d,b,e", NamesOf(T))
            Assert.AreEqual(DataRowState.Unchanged, T.Rows(3).RowState)
        End Sub

        <Test()> Public Sub MoveRowKeepsUnsavedChangesOfTheMovedRow()
            Dim T As DataTable = Table("a", "b", "c")
            T.Rows(0)("Name") = "A"

            BriroZo.Utils.Data.MoveRow(T, 0, 2, False)

            Assert.AreEqual("b,c,A", NamesOf(T))
        End Sub

        <Test()> Public Sub FindRowIndexByFieldGivesMinusOneWhenNothingMatches()
            Dim T As DataTable = Table("a", "b")
            Assert.AreEqual(1, BriroZo.Utils.Data.FindRowIndexByField(T, "Name", "b"))
            Assert.AreEqual(-1, BriroZo.Utils.Data.FindRowIndexByField(T, "Name", "z"))
            Assert.AreEqual(-1, BriroZo.Utils.Data.FindRowIndexByField(T, "Name", "B"), "names match case-sensitively")
            Assert.IsNull(BriroZo.Utils.Data.FindRowByField(T, "Name", "z"))
        End Sub

        <Test()> Public Sub FindRowIndexByFieldPassesOverANullCell()
            Dim T As DataTable = Table("a", "b")
            T.Rows(0)("Name") = DBNull.Value
            Assert.AreEqual(1, BriroZo.Utils.Data.FindRowIndexByField(T, "Name", "b"))
        End Sub

    End Class
End Namespace
