Imports NUnit.Framework
Imports BriroZo.DAL.VirtualColumns

Namespace Framework
    ''' <summary>Contacts, inspections and company info keep extra columns inside VirtualColumnsXML.</summary>
    <TestFixture()> Public Class VirtualColumnTests

        Private Table As DataTable
        Private Manager As VirtualColumnManager

        <SetUp()> Public Sub MakeTable()
            Table = New DataTable("Contacts")
            Table.Columns.Add("Name", GetType(String))
            Table.Columns.Add("VirtualColumnsXML", GetType(String))
            Table.Columns.Add("Email1", GetType(String))
            Table.Columns.Add("Floors", GetType(Integer))
            Manager = New VirtualColumnManager(Table, Table.Columns("VirtualColumnsXML"), Table.Columns("Email1"), Table.Columns("Floors"))
        End Sub

        <Test()> Public Sub ManagedColumnsAreStoredInTheXMLAndReadBack()
            Dim Row As DataRow = Table.Rows.Add("Ann", DBNull.Value, "ann@example.com", 2)
            Dim XML As String = CStr(Row("VirtualColumnsXML"))
            StringAssert.Contains("ann@example.com", XML)

            ' A row loaded with only its XML gets its managed columns filled from it.
            Dim Loaded As DataRow = Table.Rows.Add("Copy", XML, DBNull.Value, DBNull.Value)
            Assert.AreEqual("ann@example.com", Loaded("Email1"))
            Assert.AreEqual(2, Loaded("Floors"))
        End Sub

        <Test()> Public Sub EditsFlowBothWays()
            Dim Row As DataRow = Table.Rows.Add("Ann", DBNull.Value, "a@example.com", 1)
            Row("Floors") = 5
            Assert.AreEqual(5, New VirtualFieldManager(CStr(Row("VirtualColumnsXML"))).Field(Table.Columns("Floors")))

            Dim Other As New VirtualFieldManager()
            Other.Field("Email1") = "b@example.com"
            Row("VirtualColumnsXML") = Other.XML
            Assert.AreEqual("b@example.com", Row("Email1"))
            ' A field missing from the XML reads as the column's default.
            Assert.AreEqual(DBNull.Value, Row("Floors"))
        End Sub

        <Test()> Public Sub AFieldSetAgainWithAnotherTypeReadsBackTheNewValue()
            Dim Fields As New VirtualFieldManager()
            Fields.Field("Floors") = 2
            Fields.Field("Floors") = "Two and a half"
            Assert.AreEqual("Two and a half", New VirtualFieldManager(Fields.XML).Field("Floors"))
        End Sub

        <Test()> Public Sub AnEditTheXMLColumnRefusesDoesNotStopLaterEdits()
            Dim Row As DataRow = Table.Rows.Add("Ann", DBNull.Value, "a@example.com", 1)
            Table.Columns("VirtualColumnsXML").ReadOnly = True
            Assert.Throws(Of ReadOnlyException)(Sub() Row("Email1") = "b@example.com")
            Table.Columns("VirtualColumnsXML").ReadOnly = False
            Row("Email1") = "c@example.com"
            StringAssert.Contains("c@example.com", CStr(Row("VirtualColumnsXML")))
        End Sub

        <Test()> Public Sub SuspendedRowsCatchUpWhenResumed()
            Dim Row As DataRow = Table.Rows.Add("Ann", DBNull.Value, "a@example.com", 1)
            Assert.IsTrue(Manager.DisableXMLUpdating(Row))
            Row("Email1") = "late@example.com"
            StringAssert.DoesNotContain("late@example.com", CStr(Row("VirtualColumnsXML")))
            Assert.IsTrue(Manager.EnableXMLUpdating(Row))
            StringAssert.Contains("late@example.com", CStr(Row("VirtualColumnsXML")))
        End Sub
    End Class
End Namespace
