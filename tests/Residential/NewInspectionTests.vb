Imports NUnit.Framework
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters
Imports NewInspectionDialog = DorraNex.Residential.Forms.InspectionForms.NewInspectionDialog

Namespace Residential
    ''' <summary>
    ''' A new inspection from a library, through DorraNex.Residential's NewInspectionDialog on the IVR5 database
    ''' (the SQL Server stand-in; IVR5_CONNECTION, or the stand-in's default port).
    ''' </summary>
    <TestFixture()> Public Class NewInspectionTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
            ' As Globals.InitializeResidential does at the start: the dialog reads the last library used from the options.
            DorraNex.Residential.Options.ProgramOptions.Initialize(New IO.FileInfo(IO.Path.Combine(IO.Path.GetTempPath(), "ProgramOptions_" & Guid.NewGuid().ToString("N") & ".xml")))
        End Sub

        Private Shared Function NewLibrary(ByVal Notes As String) As LibraryAccess.LibrariesRow
            Dim Vfm As New BriroZo.DAL.VirtualColumns.VirtualFieldManager
            Vfm.Field("Notes") = Notes
            Dim ID As Integer?
            Call New LibrariesTableAdapter().Insert(ID, "Library " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Vfm.XML, Nothing)
            Global.DorraNex.Residential.Globals.MainLibrariesCollection().Load(True)
            Return Global.DorraNex.Residential.Globals.MainLibrariesCollection().FindRow("ID", ID.Value)
        End Function

        ''' <summary>The dialog shows the chosen library's notes and creates the inspection on it.</summary>
        <Test()> Public Sub InspectionIsCreatedOnTheChosenLibrary()
            Dim First As LibraryAccess.LibrariesRow = NewLibrary("Notes of the first library")
            Dim Chosen As LibraryAccess.LibrariesRow = NewLibrary("Notes of the chosen library")

            Using Dlg As New NewInspectionDialog
                Dlg.Show()
                Dlg.SelectedLibrary = First
                Dlg.SelectedLibrary = Chosen
                Assert.AreEqual("Notes of the chosen library", Dlg.Controls.Find("rtbNotes", True)(0).Text.Trim())

                Dim Name As String = "Inspection " & Guid.NewGuid().ToString("N")
                CType(Dlg.Controls.Find("txtName", True)(0), DorraNex.Common.Controls.SpellCheckTextBox).Text = Name
                CType(Dlg.Controls.Find("btnSelect", True)(0), Button).PerformClick()

                Assert.AreEqual(DialogResult.OK, Dlg.DialogResult)
                Assert.AreEqual(Name, Dlg.Inspection.Name)
                Assert.AreEqual(Chosen.ID, Dlg.Inspection.Library_ID)
                Dim Saved As New InspectionAccess.InspectionsCollection(True)
                Assert.IsNotNull(Saved.FindRow("Name", Name))
            End Using
        End Sub

    End Class
End Namespace
