Imports NUnit.Framework
Imports DorraNex.Common.Controls
Imports DorraNex.Common.Enums
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters

Namespace Common
    ''' <summary>
    ''' What a SmartList (DorraNex.Common) shows of a Residential collection bound to it, as the library editor's
    ''' section list does, on the IVR5 database of the SQL Server stand-in (IVR5_CONNECTION).
    ''' </summary>
    <TestFixture()> Public Class SmartListDisplayTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        Private Shared Function Shown(ByVal List As SmartList) As String()
            Application.DoEvents()
            Return List.DataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(R) CStr(R.Cells(0).FormattedValue)).ToArray()
        End Function

        ''' <summary>
        ''' The sections are loaded into the collection after it is bound (the editor opening a
        ''' library), then one is added through it: both show their names.
        ''' </summary>
        <Test()> Public Sub SectionsLoadedAndAddedAfterBindingShowTheirNames()
            Dim LibID, SectionID As Integer?
            Call New LibrariesTableAdapter().Insert(LibID, "Shown " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Nothing, Nothing)
            Call New LibrarySectionsTableAdapter().Insert(SectionID, LibID.Value, "Roof", Nothing, Nothing)

            Using Host As New Form, List As New SmartList
                Host.Controls.Add(List)
                Host.Show()
                Dim Sections As New LibraryAccess.LibrarySectionsCollection()
                List.Items = Sections

                Sections.LoadByID(LibID, IDTypeEnum.Parent)
                Assert.AreEqual(New String() {"Roof"}, Shown(List))

                Dim Walls As LibraryAccess.LibrarySectionsRow = Sections.CreateNewRow()
                Walls.Name = "Walls"
                Sections.Save(Walls)
                Assert.AreEqual(New String() {"Roof", "Walls"}, Shown(List))
            End Using
        End Sub

    End Class
End Namespace
