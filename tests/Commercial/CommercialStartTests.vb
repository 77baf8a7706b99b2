Imports System.IO
Imports System.Threading
Imports NUnit.Framework

Namespace Commercial
    ''' <summary>The Commercial program's start (DorraNex.Commercial.Desktop Main) and the data it ships with.</summary>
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

        ''' <summary>DorraNex.Commercial.Desktop's data folder (the start command lays it beside the program).</summary>
        Friend Shared Function FindDataFolder() As String
            Dim Dir As New DirectoryInfo(TestContext.CurrentContext.TestDirectory)
            Do Until Dir Is Nothing OrElse Directory.Exists(Path.Combine(Dir.FullName, "DorraNex.Commercial.Desktop/data"))
                Dir = Dir.Parent
            Loop
            Return Path.Combine(Dir.FullName, "DorraNex.Commercial.Desktop/data")
        End Function

        ''' <summary>
        ''' Lays out the program's folders beside the running program (DorraNex.Common AppDirsClass reads its
        ''' schemas there) as the start command lays them out, with DorraNex.Commercial.Desktop's schemas copied in; returns
        ''' the folders and files it made, for RemoveProgramFolders.
        ''' </summary>
        Friend Shared Function LayOutProgramFolders() As List(Of String)
            Dim Made As New List(Of String)
            For Each Name As String In {"Backups", "Images", "Inspections", "Libraries", "Lookups", "Schemas", "Settings", "Sounds"}
                Dim Dir As String = Path.Combine(Windows.Forms.Application.StartupPath, Name)
                If Not Directory.Exists(Dir) Then Made.Add(Directory.CreateDirectory(Dir).FullName)
            Next
            For Each Name As String In Directory.GetFiles(Path.Combine(FindDataFolder(), "Schemas"))
                Dim Target As String = Path.Combine(Windows.Forms.Application.StartupPath, "Schemas", Path.GetFileName(Name))
                If Not File.Exists(Target) Then
                    File.Copy(Name, Target)
                    Made.Add(Target)
                End If
            Next
            Return Made
        End Function

        ''' <summary>Deletes the folders and files that LayOutProgramFolders (or the test) made.</summary>
        Friend Shared Sub RemoveProgramFolders(ByVal Made As List(Of String))
            For Each Item As String In Made
                If File.Exists(Item) Then
                    File.Delete(Item)
                ElseIf Directory.Exists(Item) Then
                    Directory.Delete(Item, True)
                End If
            Next
        End Sub

    End Class
End Namespace
