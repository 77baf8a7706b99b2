Imports NUnit.Framework
Imports DorraNex.Common.Enums
Imports DorraNex.Common.Transport
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.InspectionAccessTableAdapters
Imports DorraNex.Residential.Transport
Imports CommonInspection = DorraNex.Common.DAL.InspectionAccess

Namespace Database
    ''' <summary>
    ''' Backup and restore on the IVR5 database: the spBackup_* procedures read through DorraNex.Residential.Transport's TransportDesktop, and the
    ''' sp*_InsertFromTransport / _UpdateFromTransport procedures that its restore runs.
    ''' </summary>
    <TestFixture()> Public Class BackupProcedureTests

        Private Shared Conn As String

        <OneTimeSetUp()> Public Sub UseStandIn()
            Conn = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        Private Shared Function TempFile(ByVal Name As String) As String
            Return IO.Path.Combine(IO.Path.GetTempPath(), Name & " " & Guid.NewGuid().ToString("N") & ".xml")
        End Function

        Private Shared Function Only(Of T As DataRow)(ByVal Table As DataTable) As T
            Assert.AreEqual(1, Table.Rows.Count, Table.TableName)
            Return CType(Table.Rows(0), T)
        End Function

        ''' <summary>An inspection backed up to a file comes back under a new name with its whole tree, contacts, comments and documents.</summary>
        <Test()> Public Sub InspectionIsRestoredUnderANewNameWithItsContent()
            Dim Source As InspectionsRow = InspectionDALTests.NewInspection(New InspectionsCollection(True), "Backup")
            Dim CategoryID As Integer = InspectionDALTests.AddItem(New InspectionCategoriesCollection(), InspectionDALTests.AddItem(New InspectionSectionsCollection(), Source.ID, "Roof"), "Covering")
            Dim NarrativeID As Integer = InspectionDALTests.AddNarrative(InspectionDALTests.AddItem(New InspectionComponentsCollection(), CategoryID, "Shingles"), "Worn shingles")
            Dim PictureID As Integer?
            Call New InspectionNarrativePicturesTableAdapter().Insert(PictureID, NarrativeID, "Ridge", Nothing, New Byte() {1, 2, 3}, Nothing, Nothing, New Byte() {4}, Nothing, False)
            Dim Contacts As New CommonInspection.InspectionContactsCollection(Source.ID)
            Dim Client As CommonInspection.InspectionContactsRow = Contacts.CreateNewRow()
            Client.ContactType = "Client"
            Client.Name = "Pat Buyer"
            Contacts.Save(Client)
            Dim Comments As New CommonInspection.InspectionGeneralCommentsCollection(Source.ID)
            Dim Comment As CommonInspection.InspectionGeneralCommentsRow = Comments.CreateNewRow()
            Comment.Summary = "Overall fair"
            Comment.FullText = "{\rtf1 Overall fair}"
            Comments.Save(Comment)
            Dim Contracts As New InspectionAccess.InspectionDocumentsCollection(DocumentType.Contract)
            Contracts.ParentID = Source.ID
            Dim Contract As CommonInspection.InspectionDocumentsRow = Contracts.CreateNewRow()
            Contract.Name = "Agreement"
            Contracts.Save(Contract)

            Dim BackupFile As String = TempFile("Inspection")
            Try
                Dim Backup As New TransportDesktop
                Backup.ExportInspection(Source.ID)
                Backup.SaveInspectionToFile(BackupFile)
                Backup.CloseMyDatabase()

                Dim Info As New ImportInfo
                Info.ImportType = ImportTypeEnum.Inspection
                Info.ImportAction = ImportActionEnum.Rename
                Info.OldName = Source.Name
                Info.NewName = Source.Name & " restored"
                Assert.AreEqual(DialogResult.OK, RestoreProgressDialog.Display(BackupFile, Info))
            Finally
                IO.File.Delete(BackupFile)
            End Try

            Dim Restored As InspectionsRow = New InspectionsCollection(True).FindRow("Name", Source.Name & " restored")
            Assert.IsNotNull(Restored)
            Dim Branch As InspectionSectionsRow = Only(Of InspectionSectionsRow)(New InspectionSectionsTableAdapter().GetData(Restored.ID, IDTypeEnum.Parent))
            Dim Category As InspectionCategoriesRow = Only(Of InspectionCategoriesRow)(New InspectionCategoriesTableAdapter().GetData(Branch.ID, IDTypeEnum.Parent))
            Dim Component As InspectionComponentsRow = Only(Of InspectionComponentsRow)(New InspectionComponentsTableAdapter().GetData(Category.ID, IDTypeEnum.Parent))
            Dim Narrative As InspectionNarrativesRow = Only(Of InspectionNarrativesRow)(New InspectionNarrativesTableAdapter().GetData(Component.ID, IDTypeEnum.Parent))
            Assert.AreEqual("Worn shingles", Narrative.Summary)
            Dim Picture As InspectionNarrativePicturesRow = Only(Of InspectionNarrativePicturesRow)(New InspectionNarrativePicturesTableAdapter().GetData(Narrative.ID, IDTypeEnum.Parent))
            CollectionAssert.AreEqual(New Byte() {1, 2, 3}, Picture.OriginalImageData)
            Assert.AreEqual("Pat Buyer", New CommonInspection.InspectionContactsCollection(Restored.ID).DataTable.Rows(0)("Name"))
            Assert.AreEqual("Overall fair", New CommonInspection.InspectionGeneralCommentsCollection(Restored.ID).DataTable.Rows(0)("Summary"))
            Contracts.ParentID = Restored.ID
            Assert.AreEqual("Agreement", Contracts.DataTable.Rows(0)("Name"))
        End Sub

        ''' <summary>A system backup holds spBackup_System's sets in their tables; restoring it puts back a changed narrative type.</summary>
        <Test()> Public Sub SystemBackupRestoresAChangedNarrativeType()
            Dim BackupFile As String = TempFile("System")
            Try
                Dim Backup As New TransportDesktop
                Backup.ExportSystemTypes()
                Backup.SaveSystemTypesToFile(BackupFile)
                Backup.CloseMyDatabase()

                Dim Saved As New DataSet
                Saved.ReadXml(BackupFile)
                Assert.IsTrue(Saved.Tables("NarrativeTypes").Select("Name = 'Safety'").Length = 1)
                Assert.IsTrue(Saved.Tables("LookupTypes").Select("Key = 'Climate'").Length = 1)
                Assert.IsTrue(Saved.Tables("LookupValues").Select("Value = 'Cloudy'").Length = 1)

                Dim Types As New DorraNex.Common.DAL.NarrativeTypeAccess.NarrativeTypesCollection(True)
                Dim Safety As DataRow = Types.FindRow("Name", "Safety")
                Dim Color As String = CStr(Safety("ColorString"))
                Safety("ColorString") = "00FF00"
                Types.Save(Safety)

                Dim Info As New ImportInfo
                Info.ImportType = ImportTypeEnum.SystemComponent
                Info.ImportAction = ImportActionEnum.Replace
                Info.OldName = "System Files"
                Assert.AreEqual(DialogResult.OK, RestoreProgressDialog.Display(BackupFile, Info))

                Assert.AreEqual(Color, New DorraNex.Common.DAL.NarrativeTypeAccess.NarrativeTypesCollection(True).FindRow("Name", "Safety")("ColorString"))
            Finally
                IO.File.Delete(BackupFile)
            End Try
        End Sub

        ''' <summary>A merge (Modify) of a system backup that holds no company info says so and leaves the company info in place.</summary>
        <Test()> Public Sub SystemMergeWithoutCompanyInfoKeepsTheCompanyInfo()
            Dim Before As Integer = CompanyInfoCount()
            Assert.Greater(Before, 0)
            Dim BackupFile As String = TempFile("System")
            Try
                Dim Backup As New TransportDesktop
                Backup.ExportSystemTypes()
                Backup.SystemDataSet.Tables("CompanyInfo").Rows.Clear()
                Backup.SaveSystemTypesToFile(BackupFile)
                Backup.CloseMyDatabase()

                Dim Said As String = Nothing
                CommonJobs.Modal.WhenShown("MessageBoxForm", Sub(M)
                                                                 Said = M.Text
                                                                 M.Close()
                                                             End Sub)
                Dim Info As New ImportInfo
                Info.ImportType = ImportTypeEnum.SystemComponent
                Info.ImportAction = ImportActionEnum.Modify
                Info.OldName = "System Files"
                Assert.AreEqual(DialogResult.OK, RestoreProgressDialog.Display(BackupFile, Info))
                Assert.IsNotNull(Said)
                Assert.AreEqual(Before, CompanyInfoCount())
            Finally
                IO.File.Delete(BackupFile)
            End Try
        End Sub

        Private Shared Function CompanyInfoCount() As Integer
            Using Connection As New System.Data.SqlClient.SqlConnection(Conn), Command As New System.Data.SqlClient.SqlCommand("SELECT COUNT(*) FROM [CompanyInfo]", Connection)
                Connection.Open()
                Return CInt(Command.ExecuteScalar())
            End Using
        End Function

        ''' <summary>
        ''' The history panel's backup takes only the entries of its filter's days (spBackup_InspectionHistory), and the
        ''' restore finds an entry again (spInspectionHistory_GetID) and puts back its client.
        ''' </summary>
        <Test()> Public Sub HistoryBackupTakesTheFilteredDaysAndRestoresAnEntry()
            Dim Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim History As New DorraNex.Common.History.DAL.InspectionHistoryCollection(True)
            For Each Day As Date In New Date() {#3/1/2008#, #6/1/2008#}
                Dim Entry As DorraNex.Common.History.InspectionHistoryAccess.InspectionHistoryRow = History.CreateNewRow()
                Entry.Name = Tag & " " & Day.Month
                Entry.ClientName = "Jane Roe"
                History.DataTable.AddInspectionHistoryRow(Entry)
                Entry.DateOfInspection = Day
                History.Save(Entry)
            Next

            Dim BackupFile As String = TempFile("History")
            Try
                Dim Backup As New TransportDesktop
                Assert.IsTrue(Backup.ExportHistory(New DorraNex.Common.History.MDIPanels.InspectionHistoryBase.HistoryFilterData(Tag, "", "", "", "", "", "", #5/1/2008#, #6/1/2008#)))
                Backup.SaveHistoryToFile(BackupFile)
                Backup.CloseMyDatabase()
                Dim Saved As New DataSet
                Saved.ReadXml(BackupFile)
                Assert.AreEqual(New String() {Tag & " 6"}, Saved.Tables("InspectionHistory").Rows.Cast(Of DataRow)().Select(Function(R) CStr(R("Name"))).ToArray())

                Dim June As DataRow = History.FindRow("Name", Tag & " 6")
                June("ClientName") = "Changed"
                History.Save(June)
                Dim Info As New ImportInfo
                Info.ImportType = ImportTypeEnum.History
                Info.ImportAction = ImportActionEnum.UpdateNoSpaceCheck
                Info.OldName = "InspectionHistory"
                Assert.AreEqual(DialogResult.OK, RestoreProgressDialog.Display(BackupFile, Info))
            Finally
                IO.File.Delete(BackupFile)
            End Try
            Dim Restored As DataRow() = New DorraNex.Common.History.DAL.InspectionHistoryCollection(True).DataTable.Select("Name = '" & Tag & " 6'")
            Assert.AreEqual(1, Restored.Length)
            Assert.AreEqual("Jane Roe", Restored(0)("ClientName"))
        End Sub

    End Class
End Namespace
