Imports System.IO
Imports System.Threading
Imports NUnit.Framework
Imports CommercialDataSets = DorraNex.Commercial.DataSets

Namespace Commercial
    ''' <summary>The Commercial inspection list (DorraNex.Commercial.Desktop InspectionList) and its backup and restore (DorraNex.Common.BackupRestore, BriroZo.Zip).</summary>
    <TestFixture()> Public Class CommercialListTests

        ''' <summary>
        ''' BackupItemDialog adds an inspection's row to a manifest read from Schemas\Inspections.schema
        ''' by position, and packs its folder; RestoreItemDialog reads the manifest back, copies its columns
        ''' by name into the inspections table and unpacks the folder: the inspection comes back whole,
        ''' its fields, items and pictures.
        ''' </summary>
        <Test()> Public Sub ABackedUpInspectionIsRestoredWhole()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComList_" & Guid.NewGuid().ToString("N")))
            Dim Source As DirectoryInfo = Temp.CreateSubdirectory("Inspections/001")
            Dim Pack As DirectoryInfo = Temp.CreateSubdirectory("Pack")
            Try
                Dim Inspections As New CommercialDataSets.InspectionsDataSet
                Dim Row As DataRow = Inspections.Tables(0).NewRow
                Row("Key") = "001" : Row("Name") = "Riverside Center" : Row("library_name") = "Commercial Master Library"
                Row("last_accessed") = New DateTime(2026, 12, 15, 1, 0, 0) : Row("present_at_inspection") = "Owner" & vbCrLf & "Jane Doe"
                Row("City") = "Northerntown" : Row("State") = "CA" : Row("fee_amount") = "300" : Row("comment") = "Needs follow-up"
                Inspections.Tables(0).Rows.Add(Row)
                Dim Buildings As New CommercialDataSets.BuildingsDataSet
                Buildings.Tables(0).Rows.Add("001", "Main Building")
                Buildings.WriteXml(Path.Combine(Source.CreateSubdirectory("Items").FullName, "Buildings.order"))
                Using Picture As New System.Drawing.Bitmap(40, 30)
                    Picture.Save(Path.Combine(Source.CreateSubdirectory("Items/001/001/001/001/001/001/001/001").FullName, "Composite.jpg"), System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                File.WriteAllText(Path.Combine(Source.FullName, "Notes.rtf"), "{\rtf1 Notes\par}")

                Dim Schema As String = Path.Combine(CommercialStartTests.FindDataFolder(), "Schemas/Inspections.schema")
                Dim Manifest As New DataSet
                Manifest.ReadXmlSchema(Schema)
                Manifest.Tables(0).Rows.Add(Row.ItemArray)
                Manifest.WriteXml(Path.Combine(Pack.FullName, "Inspections.order"), XmlWriteMode.IgnoreSchema)
                Backup(New BriroZo.Zip.Backup(Source, Path.Combine(Pack.FullName, "001.backup")), 500)
                Dim Archive As String = Path.Combine(Temp.FullName, "riverside.InspectionBackup")
                Backup(New BriroZo.Zip.Backup(Pack, Archive), 0)

                Dim Unpacked As DirectoryInfo = Temp.CreateSubdirectory("Unpacked")
                CommercialStartTests.Restore(New BriroZo.Zip.Restore(Unpacked, Archive), False)
                Dim Read As New DataSet
                Read.ReadXmlSchema(Schema)
                Read.ReadXml(Path.Combine(Unpacked.FullName, "Inspections.order"), XmlReadMode.IgnoreSchema)
                Dim Restored As DataRow = New CommercialDataSets.InspectionsDataSet().Tables(0).NewRow
                For Each Col As DataColumn In Read.Tables(0).Columns
                    Restored(Col.ColumnName) = Read.Tables(0).Rows(0)(Col.ColumnName)
                Next
                For Each Col As DataColumn In Inspections.Tables(0).Columns
                    Assert.AreEqual(Row(Col.ColumnName), Restored(Col.ColumnName), Col.ColumnName)
                Next

                Dim Target As DirectoryInfo = Temp.CreateSubdirectory("Inspections/002")
                CommercialStartTests.Restore(New BriroZo.Zip.Restore(Target, Path.Combine(Unpacked.FullName, "001.backup")), True)
                Dim Files As String() = Directory.GetFiles(Source.FullName, "*", SearchOption.AllDirectories)
                Assert.AreEqual(3, Files.Length)
                For Each F As String In Files
                    CollectionAssert.AreEqual(File.ReadAllBytes(F), File.ReadAllBytes(Target.FullName & F.Substring(Source.FullName.Length)), F)
                Next
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' BackupItemDialog's handlers, raised from the backup's own thread, run on the
        ''' dialog's: the master archive is packed, its message shows and the dialog closes.
        ''' </summary>
        <Test()> Public Sub ABackupEndsOnTheDialogsThread()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComBackupDlg_" & Guid.NewGuid().ToString("N")))
            Try
                Dim Pack As DirectoryInfo = Temp.CreateSubdirectory("Pack")
                File.WriteAllText(Path.Combine(Pack.FullName, "001.backup"), "inspection")
                Dim Archive As New FileInfo(Path.Combine(Temp.FullName, "riverside.InspectionBackup"))
                Dim Dialog As Type = GetType(Global.DorraNex.Common.BackupRestore.BackupItemDialog)
                Dim Hidden As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                Using Dlg As Form = CType(Activator.CreateInstance(Dialog, Hidden, Nothing, New Object() {CommercialEditorTests.LibrariesIn(Temp)}, Nothing), Form)
                    Dim Manifest As New DataSet
                    Manifest.Tables.Add("Inspections")
                    Dialog.GetField("m_manifest", Hidden).SetValue(Dlg, Manifest)
                    Dialog.GetField("m_tempFolder", Hidden).SetValue(Dlg, Pack)
                    Dialog.GetField("m_outputFile", Hidden).SetValue(Dlg, Archive)
                    Dim FromOtherThread As Boolean = True
                    CommonJobs.Modal.WhenShown("MessageBoxForm", Sub(M)
                                                                    FromOtherThread = M.InvokeRequired
                                                                    M.BeginInvoke(New MethodInvoker(AddressOf M.Close))
                                                                End Sub)
                    AddHandler Dlg.Shown, Sub() Dialog.GetMethod("backupMaster", Hidden).Invoke(Dlg, Nothing)
                    Dlg.ShowDialog()
                    Assert.IsFalse(FromOtherThread, "message shown from the backup's thread")
                    Assert.IsTrue(Archive.Exists)
                End Using
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' A library restored (RestoreItemDialog's last item) is shown in the editor's list with
        ''' its folders made: a backup holds no empty folder, and the library editor reads the forms
        ''' of the library its list selects (on a throw there, its notes stayed disabled).
        ''' </summary>
        <Test()> Public Sub ARestoredLibraryIsShownWithItsForms()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComRestoreDlg_" & Guid.NewGuid().ToString("N")))
            Try
                Dim All As Global.DorraNex.Commercial.Objects.LibrariesCollection = CommercialEditorTests.LibrariesIn(Temp)
                Using Host As New Form, List As New Global.DorraNex.Common.Controls.SmartList
                    Host.Controls.Add(List)
                    Host.Show()
                    List.Items = All
                    Dim Forms As Object = Nothing
                    AddHandler List.SelectedItemChanged, Sub(s, e) If e.SelectedItem IsNot Nothing Then Forms = CType(e.SelectedItem, Global.DorraNex.Commercial.Objects.Library).Forms
                    Dim Dialog As Type = GetType(Global.DorraNex.Common.BackupRestore.RestoreItemDialog)
                    Dim Hidden As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                    Using Dlg As Form = CType(Activator.CreateInstance(Dialog, Hidden, Nothing, New Object() {All}, Nothing), Form)
                        Dim Row As DataRow = All.DataTable.NewRow
                        Row("Key") = "001" : Row("Name") = "Office"
                        Dialog.GetField("m_currentRow", Hidden).SetValue(Dlg, Row)
                        CommonJobs.Modal.WhenShown("MessageBoxForm", Sub(M) M.BeginInvoke(New MethodInvoker(AddressOf M.Close)))
                        Dialog.GetMethod("m_restore_Complete", Hidden).Invoke(Dlg, New Object() {Nothing, EventArgs.Empty})
                    End Using
                    Assert.IsNotNull(Forms)
                End Using
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' A library restored over one of the same name (RestoreItemDialog, the overwrite
        ''' confirmed) whose archive turns out unreadable: the existing library stays, with its folder.
        ''' </summary>
        <Test()> Public Sub ALibraryIsKeptWhenTheRestoreOverwritingItFails()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComRestoreFail_" & Guid.NewGuid().ToString("N")))
            Try
                Dim All As Global.DorraNex.Commercial.Objects.LibrariesCollection = CommercialEditorTests.LibrariesIn(Temp)
                Dim Office As Global.DorraNex.Commercial.Objects.Library = All.Add("Office")
                Dim Pack As DirectoryInfo = Temp.CreateSubdirectory("Pack")
                File.WriteAllText(Path.Combine(Pack.FullName, "001.backup"), "not an archive")
                Dim Dialog As Type = GetType(Global.DorraNex.Common.BackupRestore.RestoreItemDialog)
                Dim Hidden As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                Using Dlg As Form = CType(Activator.CreateInstance(Dialog, Hidden, Nothing, New Object() {All}, Nothing), Form)
                    Dim Manifest As New DataSet
                    Manifest.Tables.Add("Libraries").Columns.AddRange(New DataColumn() {New DataColumn("key"), New DataColumn("name")})
                    Dialog.GetField("m_manifest", Hidden).SetValue(Dlg, Manifest)
                    Dialog.GetField("m_selections", Hidden).SetValue(Dlg, New ArrayList From {Manifest.Tables(0).Rows.Add("001", "Office")})
                    Dialog.GetField("m_tempFolder", Hidden).SetValue(Dlg, Pack)
                    Dim Told As Boolean = False
                    CommonJobs.Modal.WhenShown("MessageBoxForm", Sub(M)
                                                                    Told = True
                                                                    M.BeginInvoke(New MethodInvoker(AddressOf M.Close))
                                                                End Sub)
                    ' The dialog's window, without its Load (which asks for an archive): the handlers run on its thread.
                    Dim Window As IntPtr = Dlg.Handle
                    Dialog.GetMethod("restoreNextItem", Hidden).Invoke(Dlg, Nothing)
                    PumpUntil(Function() Told)
                    Assert.IsTrue(Told, "no message that the restore failed")
                End Using
                Assert.AreNotEqual(-1, All.FindIndexByName("Office"))
                Assert.IsTrue(Office.Directory.Exists)
            Finally
                Temp.Delete(True)
            End Try
        End Sub

        ''' <summary>
        ''' RestoreItemDialog with a second archive opened (the open button's handler, which its Load
        ''' runs for the first) after a first: the list shows the second archive's libraries only, as
        ''' its rows are the ones restored.
        ''' </summary>
        <Test()> Public Sub ASecondArchiveOpenedListsOnlyItsOwnLibraries()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComRestoreTwo_" & Guid.NewGuid().ToString("N")))
            Dim Made As List(Of String) = CommercialStartTests.LayOutProgramFolders()
            Try
                Dim Archives As New List(Of String)
                For Each Names As String() In {New String() {"Office", "Retail"}, New String() {"Warehouse"}}
                    Dim Pack As DirectoryInfo = Temp.CreateSubdirectory("Pack" & Archives.Count)
                    Dim Manifest As New DataSet
                    Manifest.ReadXmlSchema(Path.Combine(CommercialStartTests.FindDataFolder(), "Schemas/Libraries.schema"))
                    For Each Name As String In Names
                        Manifest.Tables(0).Rows.Add((Manifest.Tables(0).Rows.Count + 1).ToString("000"), Name)
                    Next
                    Manifest.WriteXml(Path.Combine(Pack.FullName, "Libraries.order"), XmlWriteMode.IgnoreSchema)
                    Archives.Add(Path.Combine(Temp.FullName, Names(0) & ".LibraryBackup"))
                    Backup(New BriroZo.Zip.Backup(Pack, Archives.Last), 0)
                Next
                Dim Dialog As Type = GetType(Global.DorraNex.Common.BackupRestore.RestoreItemDialog)
                Dim Hidden As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                Using Dlg As Form = CType(Activator.CreateInstance(Dialog, Hidden, Nothing, New Object() {CommercialEditorTests.LibrariesIn(Temp)}, Nothing), Form)
                    Dim List As CheckedListBox = CommonJobs.Modal.Find(Of CheckedListBox)(Dlg, "lstSelect")
                    For Each Archive As String In Archives
                        CommonJobs.Modal.WhenShown("DialogForm", Sub(F) CommonJobs.Modal.ChooseFile(F, Archive))
                        If Dlg.Visible Then Dialog.GetMethod("btnOpen_Click", Hidden).Invoke(Dlg, New Object() {Dlg, EventArgs.Empty}) Else Dlg.Show()
                        PumpUntil(Function() List.Items.Cast(Of Object)().Any(Function(I) I.ToString() = Path.GetFileNameWithoutExtension(Archive)))
                    Next
                    CollectionAssert.AreEqual({"Warehouse"}, List.Items.Cast(Of Object)().Select(Function(I) I.ToString()).ToArray())
                End Using
            Finally
                Temp.Delete(True)
                CommercialStartTests.RemoveProgramFolders(Made)
            End Try
        End Sub

        ''' <summary>
        ''' An inspection kept by an older version (its InspectionContacts.info in the old format, with
        ''' attributes on its root) is converted when it opens (DorraNex.Commercial InspectionContactsManager): a contact
        ''' with no fax number comes over with an empty one, beside the contact that has one.
        ''' </summary>
        <Test()> Public Sub AnOlderInspectionWhoseContactHasNoFaxOpensWithItsContacts()
            Dim Temp As New DirectoryInfo(Path.Combine(Path.GetTempPath(), "ComContacts_" & Guid.NewGuid().ToString("N")))
            ' The inspection and the global contact list read their schemas from the program's folders
            ' beside the running program, and the list writes its files there.
            Dim Made As List(Of String) = CommercialStartTests.LayOutProgramFolders()
            Try
                For Each Name As String In {"MasterContacts.info", "MasterCompanies.info"}
                    Dim Target As String = Path.Combine(Windows.Forms.Application.StartupPath, "Settings", Name)
                    If Not File.Exists(Target) Then Made.Add(Target)
                Next
                File.WriteAllText(Path.Combine(Temp.CreateSubdirectory("001").FullName, "InspectionContacts.info"), _
                    "<?xml version=""1.0"" standalone=""yes""?>" & vbCrLf & _
                    "<Contacts xmlns=""http://tempuri.org/Contacts.xsd"">" & vbCrLf & _
                    "  <Contact><Name>Jane Doe</Name><Type>1</Type><Title>Owner</Title><Address>1 Main St</Address><City>Northerntown</City><State>CA</State><ZipCode>90001</ZipCode><Home>555-0100</Home><Office>555-0101</Office><Mobile>555-0102</Mobile><Fax>555-0103</Fax><CompanyName>Doe Holdings</CompanyName></Contact>" & vbCrLf & _
                    "  <Contact><Name>John Roe</Name><Type>2</Type><Title>Agent</Title><Address>2 Oak Ave</Address><City>Northerntown</City><State>CA</State><ZipCode>90002</ZipCode><Home>555-0200</Home><Office>555-0201</Office><Mobile>555-0202</Mobile><CompanyName></CompanyName></Contact>" & vbCrLf & _
                    "</Contacts>")
                Dim Inspections As Global.DorraNex.Commercial.Objects.InspectionsCollection = CType(Activator.CreateInstance( _
                    GetType(Global.DorraNex.Commercial.Objects.InspectionsCollection), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, _
                    Nothing, New Object() {Temp}, Nothing), Global.DorraNex.Commercial.Objects.InspectionsCollection)
                Dim Row As DataRow = Inspections.DataTable.NewRow
                Row("Key") = "001" : Row("Name") = "Riverside Center"
                Inspections.DataTable.Rows.Add(Row)

                Dim Inspection As Global.DorraNex.Commercial.Objects.Inspection = CType(Inspections("001"), Global.DorraNex.Commercial.Objects.Inspection)
                Assert.AreEqual("Jane Doe", Inspection.Client.Name)
                Assert.AreEqual("555-0103", Inspection.Client.PhoneNumbers.Fax)
                Assert.AreEqual("John Roe", Inspection.RepresentedBy.Name)
                Assert.AreEqual("555-0202", Inspection.RepresentedBy.PhoneNumbers.Mobile)
                Assert.AreEqual("", Inspection.RepresentedBy.PhoneNumbers.Fax)
            Finally
                If Temp.Exists Then Temp.Delete(True)
                CommercialStartTests.RemoveProgramFolders(Made)
            End Try
        End Sub

        ''' <summary>
        ''' An inspection's invoice (DorraNex.Commercial Invoice, kept in the inspection's Invoice.xml) read again has the tax
        ''' rate it was saved with, and its total; an invoice file kept without a rate reads with none.
        ''' </summary>
        <Test()> Public Sub AnInvoiceReadAgainKeepsItsTaxRate()
            Dim Temp As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComInvoice_" & Guid.NewGuid().ToString("N")))
            ' The invoice reads its schema from the program's folders beside the running program.
            Dim Made As List(Of String) = CommercialStartTests.LayOutProgramFolders()
            Try
                Global.BriroZo.Data.ExtendedPropertiesManager.DataFile = New FileInfo(Path.Combine(CommercialStartTests.FindDataFolder(), "Settings/DorraNex.Commercial.dsxprops"))
                Dim Inspections As Global.DorraNex.Commercial.Objects.InspectionsCollection = CType(Activator.CreateInstance( _
                    GetType(Global.DorraNex.Commercial.Objects.InspectionsCollection), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, _
                    Nothing, New Object() {Temp}, Nothing), Global.DorraNex.Commercial.Objects.InspectionsCollection)
                Dim Inspection As Global.DorraNex.Commercial.Objects.Inspection = Inspections.Add("Riverside Center", "")
                Dim Invoice As Global.DorraNex.Commercial.Objects.Invoice = Inspection.CreateInvoice()
                Invoice.InvoiceItems.Rows.Add("Inspection", 100D, True)
                Invoice.InvoiceItems.Rows.Add("Travel", 50D, False)
                Invoice.TaxPercent = "8"

                Dim Again As New Global.DorraNex.Commercial.Objects.Invoice(Inspection)
                Assert.AreEqual("8", Again.TaxPercent)
                Assert.AreEqual(158.0, Again.Total, 0.001)

                File.WriteAllText(Path.Combine(Inspection.Directory.FullName, "Invoice.xml"), _
                    "<Invoice><Invoice><InvoiceNumber>17</InvoiceNumber></Invoice><items><Description>Inspection</Description><Price>100</Price><Taxable>true</Taxable></items></Invoice>")
                Dim Older As New Global.DorraNex.Commercial.Objects.Invoice(Inspection)
                Assert.AreEqual("17", Older.InvoiceNumber)
                Assert.AreEqual("0", Older.TaxPercent)
                Assert.AreEqual(100.0, Older.Total, 0.001)
            Finally
                Temp.Delete(True)
                CommercialStartTests.RemoveProgramFolders(Made)
            End Try
        End Sub

        ''' <summary>Runs the dialog's message loop, where its handlers run, until Done or 20 seconds on.</summary>
        Private Shared Sub PumpUntil(ByVal Done As Func(Of Boolean))
            Dim Deadline As Date = Now.AddSeconds(20)
            Do Until Done() OrElse Now > Deadline
                Application.DoEvents()
                Thread.Sleep(20)
            Loop
        End Sub

        ''' <summary>Runs a backup to its end (its own thread), failing on a cancel.</summary>
        Private Shared Sub Backup(ByVal B As BriroZo.Zip.Backup, ByVal PacketSize As Integer)
            Dim Done As New ManualResetEvent(False)
            Dim Failure As Exception = Nothing
            AddHandler B.Complete, Sub(s, e) Done.Set()
            AddHandler B.Cancel, Sub(s, e)
                                     Failure = e.Info
                                     Done.Set()
                                 End Sub
            B.StartBackup(PacketSize)
            Assert.IsTrue(Done.WaitOne(20000), "backup did not end")
            If Failure IsNot Nothing Then Assert.Fail(Failure.ToString())
        End Sub

    End Class
End Namespace
