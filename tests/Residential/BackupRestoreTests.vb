Imports NUnit.Framework
Imports DorraNex.Common.Transport
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters
Imports DorraNex.Residential.Transport

Namespace Residential
    ''' <summary>
    ''' Backup and restore of a library through DorraNex.Residential.Transport's transport classes and its restore
    ''' dialog, on the IVR5 database (the SQL Server stand-in; IVR5_CONNECTION, or its default port).
    ''' </summary>
    <TestFixture()> Public Class BackupRestoreTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        ''' <summary>A library backed up to a file comes back, under a new name, with its sections.</summary>
        <Test()> Public Sub BackedUpLibraryIsRestoredUnderANewName()
            Dim Name As String = "Library " & Guid.NewGuid().ToString("N")
            Dim LibraryID, SectionID As Integer?
            Call New LibrariesTableAdapter().Insert(LibraryID, Name, Nothing, Nothing, Nothing, Nothing)
            Call New LibrarySectionsTableAdapter().Insert(SectionID, LibraryID.Value, "Roof", Nothing, Nothing)
            Dim BackupFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Name & ".xml")
            Try
                Dim Backup As New TransportDesktop
                Backup.ExportLibrary(LibraryID.Value)
                Backup.SaveLibraryToFile(BackupFile)
                Backup.CloseMyDatabase()

                Dim Info As New ImportInfo
                Info.ImportType = ImportTypeEnum.Library
                Info.ImportAction = ImportActionEnum.Rename
                Info.OldName = Name
                Info.NewName = Name & " restored"
                Assert.AreEqual(DialogResult.OK, RestoreProgressDialog.Display(BackupFile, Info))

                Dim Libraries As New LibraryAccess.LibrariesCollection(True)
                Dim Restored As LibraryAccess.LibrariesRow = Libraries.FindRow("Name", Info.NewName)
                Assert.IsNotNull(Restored)
                Dim Sections As New LibraryAccess.LibrarySectionsCollection(Restored.ID, DorraNex.Common.Enums.IDTypeEnum.Parent)
                Assert.AreEqual(1, Sections.Count)
                Assert.IsNotNull(Libraries.FindRow("Name", Name))
            Finally
                IO.File.Delete(BackupFile)
            End Try
        End Sub

        ''' <summary>Restore Inspections cancelled in its file dialog says nothing.</summary>
        <Test()> Public Sub CancelledInspectionsRestoreSaysNothing()
            Dim Watching As Boolean = True
            Dim Said As String = Nothing
            CommonJobs.Modal.WhenShown("DialogForm", Sub(F) F.CancelButton.PerformClick())
            CommonJobs.Modal.WhenShown(Function(F) Watching AndAlso F.GetType().Name = "MessageBoxForm", Sub(M)
                                                                                                    Said = M.Text
                                                                                                    M.Close()
                                                                                                End Sub)
            DorraNex.Residential.Desktop.Forms.InspectionForms.InspectionsBackupRestoreDialog.RestoreInspections(True)
            Watching = False
            Assert.IsNull(Said)
        End Sub

    End Class
End Namespace
