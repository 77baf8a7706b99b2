Imports NUnit.Framework
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters

Namespace Database
    ''' <summary>A new inspection takes its library's items on the first load of its sections (IVR5 stand-in).</summary>
    <TestFixture()> Public Class InspectionFromLibraryTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        <Test()> Public Sub NewInspectionShowsItsLibraryOnceOnFirstLoad()
            Dim LibraryID, SectionID, CategoryID, ComponentID, NarrativeID As Integer?
            Call New LibrariesTableAdapter().Insert(LibraryID, "Lib " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Nothing, Nothing)
            Call New LibrarySectionsTableAdapter().Insert(SectionID, LibraryID.Value, "Roof", Nothing, Nothing)
            Call New LibraryCategoriesTableAdapter().Insert(CategoryID, SectionID.Value, "Covering", Nothing, Nothing)
            Call New LibraryComponentsTableAdapter().Insert(ComponentID, CategoryID.Value, "Shingles", Nothing, Nothing)
            Call New LibraryNarrativesTableAdapter().Insert(NarrativeID, ComponentID.Value, "Defect", "Worn", "{\rtf1 Worn}", True, Nothing, Nothing)

            ' As NewInspectionDialog: a new inspection row on the library, saved through the collection.
            Dim Inspections As New InspectionsCollection(True)
            Dim Inspection As InspectionsRow = Inspections.CreateNewRow()
            Inspection.Name = "From library " & Guid.NewGuid().ToString("N")
            Inspection.Library_ID = LibraryID.Value
            Inspections.Save(Inspection)

            ' As InspectionEditor: sections by the inspection, then the CurrentID cascade below them.
            Dim Sections As New InspectionSectionsCollection()
            Sections.LoadByID(Inspection.ID)
            Assert.AreEqual(1, Sections.Rows.Count)
            Dim Section As InspectionSectionsRow = CType(Sections.Rows(0), InspectionSectionsRow)
            Assert.AreEqual("Roof", Section.Name)
            Assert.AreEqual(SectionID.Value, Section("LibraryItem_ID"))
            Dim Categories As New InspectionCategoriesCollection()
            Categories.LoadByID(Section.ID)
            Dim Components As New InspectionComponentsCollection()
            Components.LoadByID(CInt(Categories.Rows(0)("ID")))
            Assert.AreEqual("Shingles", Components.Rows(0)("Name"))
            Dim Narratives As New InspectionNarrativesCollection()
            Narratives.LoadByID(CInt(Components.Rows(0)("ID")))
            Dim Narrative As InspectionNarrativesRow = CType(Narratives.Rows(0), InspectionNarrativesRow)
            Assert.AreEqual("Worn", Narrative.Summary)
            Assert.IsTrue(Narrative.Selected)
            Assert.AreEqual(NarrativeID.Value, Narrative("LibraryItem_ID"))

            ' Later loads read the inspection's own rows: nothing is copied twice.
            Sections.LoadByID(Inspection.ID)
            Assert.AreEqual(1, Sections.Rows.Count)
            Categories.LoadByID(Section.ID)
            Assert.AreEqual(1, Categories.Rows.Count)
        End Sub

        ''' <summary>
        ''' An inspection opened, closed (Close Inspection saves its row) and opened again keeps the
        ''' library's sections it took on its first open, without taking them again.
        ''' </summary>
        <Test()> Public Sub ReopenedInspectionTakesItsLibraryOnce()
            Dim LibraryID, SectionID As Integer?
            Call New LibrariesTableAdapter().Insert(LibraryID, "Lib " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Nothing, Nothing)
            Call New LibrarySectionsTableAdapter().Insert(SectionID, LibraryID.Value, "Roof", Nothing, Nothing)
            Dim Inspections As New InspectionsCollection(True)
            Dim Inspection As InspectionsRow = Inspections.CreateNewRow()
            Inspection.Name = "Reopened " & Guid.NewGuid().ToString("N")
            Inspection.Library_ID = LibraryID.Value
            Inspections.Save(Inspection)

            For Open As Integer = 1 To 2
                ' As InspectionEditor: OnLoad loads the sections, ClosePanel saves the notes into the row.
                Dim Sections As New InspectionSectionsCollection()
                Sections.LoadByID(Inspection.ID)
                Assert.AreEqual(1, Sections.Rows.Count, "open " & Open)
                Inspection.Notes = "Notes " & Open
                DorraNex.Common.DAL.Collections.IVCollectionBase.SaveItem(Inspection)
            Next
        End Sub
    End Class
End Namespace
