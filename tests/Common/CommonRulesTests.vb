Imports System.IO
Imports NUnit.Framework
Imports DorraNex.Common

Namespace Common
    ''' <summary>Rules of the shared library (DorraNex.Common) that its jobs rest on, without the database.</summary>
    <TestFixture()> Public Class CommonRulesTests

        ''' <summary>The program's options file, as each program derives it from ProgramOptionsBase.</summary>
        Private Class ProgramOptions
            Inherits Options.ProgramOptionsBase
            Public Sub New(ByVal File As FileInfo)
                MyBase.New(File)
                s_SingleInstance = Me
            End Sub
        End Class

        Private _Dir As DirectoryInfo

        <SetUp()> Public Sub SetUp()
            _Dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "CommonRulesTests_" & Guid.NewGuid().ToString("N")))
        End Sub

        <TearDown()> Public Sub TearDown()
            _Dir.Delete(True)
        End Sub

        <Test()> Public Sub CommonOptionsAreSavedAndReadBackFromTheOptionsFile()
            Dim File As New FileInfo(Path.Combine(_Dir.FullName, "ProgramOptions.xml"))
            Dim First As New ProgramOptions(File)
            First.CommonOptions.LastAccessedLibraryName = "Standard Library"
            First.CommonOptions.DefaultTaxRate = 0.07D
            First.Save()

            Dim Second As New ProgramOptions(File)
            Assert.AreEqual("Standard Library", Second.CommonOptions.LastAccessedLibraryName)
            Assert.AreEqual(0.07D, Second.CommonOptions.DefaultTaxRate)
        End Sub

        <Test()> Public Sub WithoutAValidActivationTheProgramStaysInDemoMode()
            Dim Opts As New ProgramOptions(New FileInfo(Path.Combine(_Dir.FullName, "ProgramOptions.xml")))
            Assert.IsFalse(Security.IsActivated)
            Assert.AreEqual(Security.AppSecurityMode.DemoOnly, Security.SecurityMode)
            Assert.AreEqual(Security.DemoInspectorCount, Security.InspectorCount)

            ' A product key with a code that this machine's ID does not give is no activation.
            Opts.CommonOptions.SecurityLicense = "ABCDEFGHI05XYZ|RRRRWRRRR"
            Assert.AreEqual("ABCDEFGHI05XYZ", Security.LicenseKey)
            Assert.IsFalse(Security.IsActivated)
            Assert.AreEqual(Security.DemoInspectorCount, Security.InspectorCount)
        End Sub

        Private Shared Function SortTable(ByVal ParamArray Sorts() As Integer) As DataTable
            Dim T As New DataTable
            T.Columns.Add("Name", GetType(String))
            T.Columns.Add("Sort", GetType(Integer))
            For Each S As Integer In Sorts
                T.Rows.Add("Item" & S, S)
            Next
            Return T
        End Function

        Private Shared Function Sorts(ByVal T As DataTable) As Integer()
            Return T.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).Select(Function(r) CInt(r("Sort"))).ToArray()
        End Function

        <Test()> Public Sub MovingAnItemShiftsTheItemsBetweenByOne()
            Dim T As DataTable = SortTable(1, 2, 3, 4)
            DAL.Utils.MoveRow(T, 2, 4)
            Assert.AreEqual(New Integer() {1, 4, 2, 3}, Sorts(T))
            DAL.Utils.MoveRow(T, 4, 2)
            Assert.AreEqual(New Integer() {1, 2, 3, 4}, Sorts(T))
        End Sub

        <Test()> Public Sub DefragSortRenumbersFromOneSkippingDeletedRows()
            Dim T As DataTable = SortTable(3, 7, 9)
            T.AcceptChanges()
            T.Rows(1).Delete()
            DAL.Utils.DefragSort(T)
            Assert.AreEqual(New Integer() {1, 2}, Sorts(T))
        End Sub

        <Test()> Public Sub ProbableCostTotalsAreComputedAndNotStoredInTheFile()
            Dim File As New FileInfo(Path.Combine(_Dir.FullName, "ProbableCosts.xml"))
            Dim Costs As New DataSets.ProbableCostsDataSetEx()
            Costs.DataFile = File
            Costs.ProbableCosts.AddProbableCostsRow("Immediate Cost", "Roof repair", 2.5F, 1200.0F, 0)
            Costs.Save()
            StringAssert.DoesNotContain("TotalCost", System.IO.File.ReadAllText(File.FullName))

            Dim Reloaded As New DataSets.ProbableCostsDataSetEx()
            Reloaded.DataFile = File
            Assert.AreEqual(1, Reloaded.ProbableCosts.Rows.Count)
            Assert.AreEqual(3000.0F, Reloaded.ProbableCosts(0).TotalCost)
        End Sub

        <Test()> Public Sub DistancesAndPhoneNumbersAreFormatted()
            Assert.AreEqual("1 Mile", Formatters.FormatDistance(1.0F, True))
            Assert.AreEqual("12 Miles", Formatters.FormatDistance(12.0F, True))
            Assert.AreEqual("n/a", Formatters.FormatDistance(Nothing, True, "n/a"))
            Assert.AreEqual("(555) 123-4567", Formatters.PhoneNumber("555.123.4567"))
            Assert.AreEqual("123-4567", Formatters.PhoneNumber(" 1234567 "))
            Assert.AreEqual("ext. 12", Formatters.PhoneNumber(" ext. 12 "))
        End Sub

        ''' <summary>
        ''' The map of an inspection's address (Residential's Map command): a "#" or an ampersand
        ''' in the street is sent inside the address value, so the city and state still reach the map.
        ''' </summary>
        <Test()> Public Sub AMapLinkKeepsTheWholeStreetInItsAddress()
            Dim Link As String = Mapping.BuildMapURL("12 Oak & Elm St #4", "Springfield", "IL", "62701")
            StringAssert.Contains("&address=12+Oak+%26+Elm+St+%234&city=Springfield&state=IL&zipcode=62701&country=US", Link)
        End Sub

    End Class
End Namespace
