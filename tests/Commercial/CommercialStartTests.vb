Imports System.IO
Imports System.Threading
Imports NUnit.Framework

Namespace Commercial
    ''' <summary>The Commercial program's start (032 Main) and the data it ships with.</summary>
    <TestFixture()> Public Class CommercialStartTests

        ''' <summary>
        ''' With no library installed, Main.InitLibraries restores Backups\Master.LibraryBackup
        ''' through AppInit: the archive's Libraries.order, read against Schemas\Libraries.schema, names
        ''' each library, and the library's own archive unpacks its packet into the library folder.
        ''' </summary>
        <Test()> Public Sub TheShippedMasterLibraryBackupRestoresItsLibrary()
            Dim Data As String = FindDataFolder()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComMaster_" & Guid.NewGuid().ToString("N")))
            Temp.Create()
            Try
                Restore(New BriroZo.Zip.Restore(Temp, Path.Combine(Data, "Backups/Master.LibraryBackup")), False)

                Dim Manifest As New DataSet
                Manifest.ReadXmlSchema(Path.Combine(Data, "Schemas/Libraries.schema"))
                Manifest.ReadXml(Path.Combine(Temp.FullName, "Libraries.order"), XmlReadMode.IgnoreSchema)
                Assert.AreEqual(1, Manifest.Tables(0).Rows.Count)
                Dim Key As String = CStr(Manifest.Tables(0).Rows(0)("key"))
                Assert.AreEqual("Commercial Master Library", Manifest.Tables(0).Rows(0)("name"))

                Dim LibraryDir As DirectoryInfo = Temp.CreateSubdirectory("Library")
                Restore(New BriroZo.Zip.Restore(LibraryDir, Path.Combine(Temp.FullName, Key & ".backup")), True)
                Assert.IsTrue(File.Exists(Path.Combine(LibraryDir.FullName, "Scope.rtf")))
                ' A library keeps its divisions under Items (Library.Initialize, DivisionsCollection),
                ' where new inspections copy them from.
                Dim Divisions As New Global.DorraNex.Commercial.DataSets.DivisionsDataSet
                Divisions.ReadXml(Path.Combine(LibraryDir.FullName, "Items/Divisions.order"))
                Assert.AreEqual(2, Divisions.Tables(0).Rows.Count)
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>Runs a restore to its end (its own thread), failing on a cancel.</summary>
        Friend Shared Sub Restore(ByVal R As BriroZo.Zip.Restore, ByVal UsesPackets As Boolean)
            Dim Done As New ManualResetEvent(False)
            Dim Failure As Exception = Nothing
            AddHandler R.Complete, Sub(s, e) Done.Set()
            AddHandler R.Cancel, Sub(s, e)
                                     Failure = e.Info
                                     Done.Set()
                                 End Sub
            R.StartRestore(UsesPackets)
            Assert.IsTrue(Done.WaitOne(20000), "restore did not end")
            If Failure IsNot Nothing Then Assert.Fail(Failure.ToString())
        End Sub

        ''' <summary>032's data folder (the start command lays it beside the program).</summary>
        Friend Shared Function FindDataFolder() As String
            Dim Dir As New DirectoryInfo(TestContext.CurrentContext.TestDirectory)
            Do Until Dir Is Nothing OrElse Directory.Exists(Path.Combine(Dir.FullName, "032_DorraNexCommercialDesktop/data"))
                Dir = Dir.Parent
            Loop
            Return Path.Combine(Dir.FullName, "032_DorraNexCommercialDesktop/data")
        End Function

    End Class
End Namespace
