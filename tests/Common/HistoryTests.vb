Imports NUnit.Framework
Imports DorraNex.Common.History
Imports DorraNex.Common.History.DAL
Imports DorraNex.Common.History.InspectionHistoryAccessTableAdapters

Namespace Common
    ''' <summary>
    ''' The inspection history panel's filter on the IVR5 database, against the SQL Server
    ''' stand-in. City and inspectors are kept in VirtualColumnsXML.
    ''' </summary>
    <TestFixture()> Public Class HistoryTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        Private Shared Sub AddEntry(ByVal History As InspectionHistoryCollection, ByVal Name As String, ByVal City As String, ByVal Client As String, ByVal Day As Date)
            Dim Row As InspectionHistoryAccess.InspectionHistoryRow = History.CreateNewRow()
            Row.Name = Name
            Row.ClientName = Client
            History.DataTable.AddInspectionHistoryRow(Row)
            ' As the history editor does: the kept-in-XML fields are edited on the added row.
            Row.AddressCity = City
            Row.DateOfInspection = Day
            History.Save(Row)
        End Sub

        <Test()> Public Sub HistoryIsFilteredByCityClientAndDate()
            Dim Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim History As New InspectionHistoryCollection(True)
            AddEntry(History, "A " & Tag, "Springfield " & Tag, "Jane Roe", #3/1/2008#)
            AddEntry(History, "B " & Tag, "Shelbyville " & Tag, "John Doe", #6/1/2008#)

            Dim Adapter As New InspectionHistoryTableAdapter
            Dim Cities As InspectionHistoryAccess.InspectionHistoryDataTable = Adapter.GetDataByXMLColumn("AddressCity", "nvarchar(64)")
            Dim CityList As Object() = Cities.Select().Select(Function(R) R("Column1")).ToArray()
            Assert.That(CityList, Has.Member("Springfield " & Tag).And.Member("Shelbyville " & Tag))

            Dim Found As New InspectionHistoryAccess.InspectionHistoryDataTable
            Adapter.FillByFilter(Found, Nothing, "Springfield " & Tag, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Assert.AreEqual(New String() {"A " & Tag}, Found.Select().Select(Function(R) CStr(R("Name"))).ToArray())

            Adapter.FillByFilter(Found, Nothing, Nothing, Nothing, Nothing, "doe", Nothing, Nothing, #5/1/2008#, #6/1/2008#)
            Assert.AreEqual(New String() {"B " & Tag}, Found.Select().Select(Function(R) CStr(R("Name"))).Where(Function(N) N.EndsWith(Tag)).ToArray())

            Adapter.FillByFilter(Found, Nothing, Nothing, Nothing, Nothing, "doe", Nothing, Nothing, #1/1/2008#, #4/1/2008#)
            Assert.IsEmpty(Found.Select().Select(Function(R) CStr(R("Name"))).Where(Function(N) N.EndsWith(Tag)).ToArray())
        End Sub

        ''' <summary>
        ''' The history's Total Fees, in the grid and the printout, is read from the adapter's
        ''' table: taxed × rate + taxed + untaxed, 450 × 0.08 + 450 + 43 = 529.
        ''' </summary>
        <Test()> Public Sub HistoryTotalIsReadFromTheAdaptersTable()
            Dim Name As String = "Total " & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim History As New InspectionHistoryCollection(True)
            Dim Row As InspectionHistoryAccess.InspectionHistoryRow = History.CreateNewRow()
            Row.Name = Name
            History.DataTable.AddInspectionHistoryRow(Row)
            Row.TaxRate = 0.08
            Row.PreTaxAmount = 450D
            Row.UntaxedAmount = 43D
            History.Save(Row)

            Dim Read As InspectionHistoryAccess.InspectionHistoryRow = New InspectionHistoryTableAdapter().GetData().Select("Name = '" & Name & "'")(0)
            Assert.AreEqual(529D, Read.Total)
        End Sub

        ''' <summary>The panel's Print: one line per entry shown, and their count.</summary>
        <Test()> Public Sub PrintedHistoryListsTheEntriesShown()
            Dim Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim History As New InspectionHistoryCollection(True)
            AddEntry(History, "C " & Tag, "Ogdenville", "Ann Lee " & Tag, #2/1/2009#)
            AddEntry(History, "D " & Tag, "Ogdenville", "Bo Lee " & Tag, #2/2/2009#)
            Dim Shown As New InspectionHistoryAccess.InspectionHistoryDataTable
            Call New InspectionHistoryTableAdapter().FillByFilter(Shown, Nothing, Nothing, Nothing, Nothing, " Lee " & Tag, Nothing, Nothing, #2/1/2009#, #2/2/2009#)

            Dim Document As Printing.HistoryDocument = Printing.HistoryDocument.Instance(#2/1/2009#, #2/2/2009#, Shown)
            Dim Texts As String() = Document.Pages.SelectMany(Function(P) P.DrawItems).OfType(Of DataDynamics.ActiveReports.Document.TextItem)().Select(Function(T) T.Text).ToArray()
            Assert.That(Texts, Has.Member("C " & Tag).And.Member("D " & Tag))
            Assert.That(Texts, Has.Member("2 inspection(s)"))
            Assert.That(Texts, Has.Some.StartsWith("Inspection History - Page 1 of "))
        End Sub

    End Class
End Namespace
