Imports NUnit.Framework
Imports DorraNex.Common.Enums
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.Enums
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.InspectionAccessTableAdapters

Namespace Database
    ''' <summary>
    ''' DorraNex.Residential.DAL's inspection collections and TableAdapters on the IVR5 database: the SQL
    ''' Server stand-in loaded with Schema/IVR5.sql (IVR5_CONNECTION, or the stand-in's default port).
    ''' </summary>
    <TestFixture()> Public Class InspectionDALTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        ''' <summary>As NewInspectionDialog does: a new row of the inspections collection, saved through it.</summary>
        Friend Shared Function NewInspection(ByVal Inspections As InspectionsCollection, ByVal Name As String) As InspectionsRow
            Dim Row As InspectionsRow = Inspections.CreateNewRow()
            Row.Name = Name & " " & Guid.NewGuid().ToString("N")
            Inspections.Save(Row)
            Return Row
        End Function

        ''' <summary>Adds a child item (section, category, component) under ParentID through its collection.</summary>
        Friend Shared Function AddItem(ByVal Items As DorraNex.Common.DAL.Collections.IVCollectionBase, ByVal ParentID As Integer, ByVal Name As String) As Integer
            CObj(Items).ParentID = ParentID
            Dim Row As DataRow = Items.CreateNewRow()
            Row("Name") = Name
            Items.Save(Row)
            Return CInt(Row("ID"))
        End Function

        Friend Shared Function AddNarrative(ByVal ComponentID As Integer, ByVal Summary As String) As Integer
            Dim Narratives As New InspectionNarrativesCollection()
            Narratives.ParentID = ComponentID
            Dim Row As InspectionNarrativesRow = Narratives.CreateNewRow()
            Row.Summary = Summary
            Row.FullText = "{\rtf1 " & Summary & "}"
            Row.NarrativeType = "Defect"
            Row.Selected = True
            Narratives.Save(Row)
            Return Row.ID
        End Function

        Private Shared Function Names(ByVal Table As DataTable, Optional ByVal Column As String = "Name") As String()
            Return Table.Rows.Cast(Of DataRow)().Select(Function(R) CStr(R(Column))).ToArray()
        End Function

        ''' <summary>An inspection saved through the collection is read back with its virtual fields.</summary>
        <Test()> Public Sub InspectionSavedThroughTheCollectionIsReadBack()
            Dim Inspections As New InspectionsCollection(True)
            Dim Row As InspectionsRow = Inspections.CreateNewRow()
            Row.Name = "Main " & Guid.NewGuid().ToString("N")
            Row.AddressCity = "Springfield"
            Inspections.Save(Row)

            Dim Found As InspectionsRow = New InspectionsCollection(True).FindRow("ID", Row.ID)
            Assert.AreEqual(Row.Name, Found.Name)
            Assert.AreEqual("Springfield", Found.AddressCity)
            Assert.AreEqual(Row.DateCreated.Date, Found.DateCreated.Date)
        End Sub

        ''' <summary>NewInspectionDialog recognises a taken name by "UNIQUE KEY" in the database's error.</summary>
        <Test()> Public Sub TakenInspectionNameIsRefusedAsUniqueKey()
            Dim Inspections As New InspectionsCollection(True)
            Dim First As InspectionsRow = NewInspection(Inspections, "Taken")
            Dim Second As InspectionsRow = Inspections.CreateNewRow()
            Second.Name = First.Name
            Dim Ex As Exception = Assert.Catch(Sub() Inspections.Save(Second))
            StringAssert.Contains("UNIQUE KEY", Ex.Message)
        End Sub

        ''' <summary>
        ''' ItemEditDialogBase reloads its collection by the saved item's own ID (Sibling) after each add:
        ''' the next item added lands under the same parent, and a Sibling load takes the parent of its rows.
        ''' </summary>
        <Test()> Public Sub ItemsAddedInARowKeepTheirParent()
            Dim InspectionID As Integer = NewInspection(New InspectionsCollection(True), "Two adds").ID
            Dim SectionID As Integer = AddItem(New InspectionSectionsCollection(), InspectionID, "Interior")
            Dim Categories As New InspectionCategoriesCollection()
            Dim Contracts As New InspectionDocumentsCollection(DocumentType.Contract)
            Categories.ParentID = SectionID
            Contracts.ParentID = InspectionID
            For Each Name As String In New String() {"Kitchen", "Bath"}
                Dim Row As DataRow = Categories.CreateNewRow()
                Row("Name") = Name
                Categories.Save(Row)
                Categories.LoadByID(CInt(Row("ID")), IDTypeEnum.Sibling)
                Dim Doc As DataRow = Contracts.CreateNewRow()
                Doc("Name") = Name
                Doc("Content") = String.Empty
                Contracts.Save(Doc)
                Contracts.LoadByID(CInt(Doc("ID")), IDTypeEnum.Sibling)
            Next

            Assert.AreEqual(New String() {"Kitchen", "Bath"}, Names(New InspectionCategoriesTableAdapter().GetData(SectionID, IDTypeEnum.Parent)))
            Assert.AreEqual(2, New DorraNex.Common.DAL.InspectionAccessTableAdapters.InspectionDocumentsTableAdapter().GetData(InspectionID, IDTypeEnum.Parent, DocumentType.Contract).Rows.Count)
            Dim Fresh As New InspectionCategoriesCollection()
            Fresh.LoadByID(Categories.CurrentID, IDTypeEnum.Sibling)
            Assert.AreEqual(SectionID, Fresh.ParentID)
        End Sub

        ''' <summary>InspectionMoveCopy: a copied section takes its checked categories, with their components and narratives.</summary>
        <Test()> Public Sub SectionCopyTakesItsCheckedChildren()
            Dim InspectionID As Integer = NewInspection(New InspectionsCollection(True), "Section copy").ID
            Dim SectionID As Integer = AddItem(New InspectionSectionsCollection(), InspectionID, "Roof")
            Dim KeptID As Integer = AddItem(New InspectionCategoriesCollection(), SectionID, "Covering")
            Dim DroppedID As Integer = AddItem(New InspectionCategoriesCollection(), SectionID, "Gutters")
            AddNarrative(AddItem(New InspectionComponentsCollection(), KeptID, "Shingles"), "Worn shingles")

            Dim NewID As Integer?
            Call New InspectionSectionsTableAdapter().Copy(SectionID, InspectionID, NewID, "Roof 2", DroppedID.ToString(), Nothing, Nothing)

            Dim Categories As InspectionCategoriesDataTable = New InspectionCategoriesTableAdapter().GetData(NewID, IDTypeEnum.Parent)
            Assert.AreEqual(New String() {"Covering"}, Names(Categories))
            Dim Components As InspectionComponentsDataTable = New InspectionComponentsTableAdapter().GetData(Categories(0).ID, IDTypeEnum.Parent)
            Assert.AreEqual(New String() {"Worn shingles"}, Names(New InspectionNarrativesTableAdapter().GetData(Components(0).ID, IDTypeEnum.Parent), "Summary"))
            Dim Branch As InspectionItemBranchRow = InspectionAccess.GetItemBranch(HeirarchyLevelEnum.Category, Categories(0).ID)
            Assert.AreEqual("Roof 2", Branch.InspectionSection_Name)
        End Sub

        ''' <summary>CopyInspectionDialog: without narratives and pictures the new inspection gets the items only.</summary>
        <Test()> Public Sub InspectionCopyWithoutNarrativesTakesTheItemsOnly()
            Dim Inspections As New InspectionsCollection(True)
            Dim SourceID As Integer = NewInspection(Inspections, "Copy source").ID
            Dim CategoryID As Integer = AddItem(New InspectionCategoriesCollection(), AddItem(New InspectionSectionsCollection(), SourceID, "Attic"), "Insulation")
            AddNarrative(AddItem(New InspectionComponentsCollection(), CategoryID, "Batts"), "Thin batts")
            Dim TargetID As Integer = NewInspection(Inspections, "Copy target").ID

            Call New InspectionsTableAdapter().Copy(SourceID, TargetID, False, False)

            Dim Sections As InspectionSectionsDataTable = New InspectionSectionsTableAdapter().GetData(TargetID, IDTypeEnum.Parent)
            Assert.AreEqual(New String() {"Attic"}, Names(Sections))
            Dim Category As InspectionCategoriesRow = New InspectionCategoriesTableAdapter().GetData(Sections(0).ID, IDTypeEnum.Parent)(0)
            Dim Component As InspectionComponentsRow = New InspectionComponentsTableAdapter().GetData(Category.ID, IDTypeEnum.Parent)(0)
            Assert.AreEqual("Batts", Component.Name)
            Assert.AreEqual(0, New InspectionNarrativesTableAdapter().GetData(Component.ID, IDTypeEnum.Parent).Rows.Count)
        End Sub

        ''' <summary>SelectedNarrativesDialog: only the selected narratives of the inspection, with the names of their branch.</summary>
        <Test()> Public Sub SelectedNarrativesListOnlyTheChosenOnes()
            Dim InspectionID As Integer = NewInspection(New InspectionsCollection(True), "Selected").ID
            Dim ComponentID As Integer = AddItem(New InspectionComponentsCollection(), AddItem(New InspectionCategoriesCollection(), AddItem(New InspectionSectionsCollection(), InspectionID, "Roof"), "Flashing"), "Chimney")
            AddNarrative(ComponentID, "Loose flashing")
            Dim Adapter As New InspectionNarrativesTableAdapter()
            Dim Narratives As InspectionNarrativesDataTable = Adapter.GetData(ComponentID, IDTypeEnum.Parent)
            Narratives.AddInspectionNarrativesRow(ComponentID, Nothing, "Not chosen", 2, "{\rtf1 x}", "Defect", False, Nothing, False, Nothing)
            Adapter.Update(Narratives)

            Dim Selected As SelectedNarrativesDataTable = New SelectedNarrativesTableAdapter().GetDataByInspectionID(InspectionID)
            Assert.AreEqual(1, Selected.Rows.Count)
            Assert.AreEqual("Roof", Selected(0).Section_Name)
            Assert.AreEqual("Chimney", Selected(0).Component_Name)
            Assert.AreEqual("Loose flashing", Selected(0).Narrative_Summary)
        End Sub

    End Class
End Namespace
