Imports NUnit.Framework
Imports DorraNex.Common.Enums
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.Enums
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters

Namespace Database
    ''' <summary>
    ''' The library editor's jobs on the IVR5 database, against the SQL Server stand-in loaded with
    ''' DorraNex.Residential.DAL's Schema/IVR5.sql (IVR5_CONNECTION, or the stand-in's default port).
    ''' </summary>
    <TestFixture()> Public Class LibraryDALTests

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        Private Shared Function NewLibrary(ByVal Name As String) As Integer
            Dim ID As Integer?
            Call New LibrariesTableAdapter().Insert(ID, Name & " " & Guid.NewGuid().ToString("N"), Nothing, Nothing, Nothing, Nothing)
            Return ID.Value
        End Function

        Private Shared Function Names(ByVal Table As DataTable) As String()
            Return Table.Rows.Cast(Of DataRow)().Select(Function(R) CStr(R("Name"))).ToArray()
        End Function

        ''' <summary>CreateLibraryDialog: a library saved with a source library starts with that library's items.</summary>
        <Test()> Public Sub LibraryCreatedFromAnotherGetsItsItems()
            Dim SourceID As Integer = NewLibrary("Source")
            Dim SectionID, CategoryID As Integer?
            Call New LibrarySectionsTableAdapter().Insert(SectionID, SourceID, "Roof", Nothing, Nothing)
            Call New LibraryCategoriesTableAdapter().Insert(CategoryID, SectionID.Value, "Flashing", Nothing, Nothing)

            Dim Libraries As New LibraryAccess.LibrariesCollection(True)
            Dim NewLib As LibraryAccess.LibrariesRow = Libraries.DataTable.AddLibrariesRow("Copy " & Guid.NewGuid().ToString("N"), 0, Nothing, Nothing, SourceID, Nothing)
            DorraNex.Common.DAL.Collections.IVCollectionBase.SaveItem(NewLib)

            Dim Sections As New LibraryAccess.LibrarySectionsCollection(NewLib.ID, IDTypeEnum.Parent)
            Assert.AreEqual(New String() {"Roof"}, Names(Sections.DataTable))
            Dim Categories As LibraryAccess.LibraryCategoriesDataTable = New LibraryCategoriesTableAdapter().GetData(CInt(Sections.DataTable.Rows(0)("ID")), IDTypeEnum.Parent)
            Dim Branch As LibraryAccess.LibraryItemBranchRow = LibraryAccess.GetItemBranch(HeirarchyLevelEnum.Category, CInt(Categories.Rows(0)("ID")))
            Assert.AreEqual(NewLib.Name, Branch.Library_Name)
            Assert.AreEqual("Flashing", Branch.LibraryCategory_Name)
        End Sub

        ''' <summary>LibraryMoveCopy: the unchecked children stay behind and the copy goes after its new siblings.</summary>
        <Test()> Public Sub SectionCopyLeavesOutUncheckedChildren()
            Dim LibID As Integer = NewLibrary("Copies")
            Dim Sections As New LibrarySectionsTableAdapter, Categories As New LibraryCategoriesTableAdapter
            Dim SectionID, KeptID, DroppedID, NewID As Integer?
            Sections.Insert(SectionID, LibID, "Roof", Nothing, Nothing)
            Categories.Insert(KeptID, SectionID.Value, "Covering", Nothing, Nothing)
            Categories.Insert(DroppedID, SectionID.Value, "Gutters", Nothing, Nothing)

            Sections.Copy(SectionID.Value, LibID, NewID, "Roof 2", DroppedID.ToString(), Nothing, Nothing)

            Assert.AreEqual(New String() {"Covering"}, Names(Categories.GetData(NewID, IDTypeEnum.Parent)))
            Assert.AreEqual(2, Sections.GetData(LibID, IDTypeEnum.Parent).FindByID(NewID.Value).Sort)
        End Sub

        ''' <summary>LibraryMoveCopy: a move to a parent that already has an item of that name is refused as a duplicate.</summary>
        <Test()> Public Sub MoveOntoAnExistingNameIsRefused()
            Dim LibID As Integer = NewLibrary("Moves")
            Dim Sections As New LibrarySectionsTableAdapter, Categories As New LibraryCategoriesTableAdapter
            Dim FromID, ToID, MovingID, ExistingID As Integer?
            Sections.Insert(FromID, LibID, "From", Nothing, Nothing)
            Sections.Insert(ToID, LibID, "To", Nothing, Nothing)
            Categories.Insert(MovingID, FromID.Value, "Siding", Nothing, Nothing)
            Categories.Insert(ExistingID, ToID.Value, "Siding", Nothing, Nothing)

            Dim Ex As Exception = Assert.Catch(Sub() Categories.Move(MovingID.Value, ToID.Value, Nothing))
            StringAssert.Contains("UNIQUE", Ex.Message.ToUpper())
            Assert.AreEqual(FromID.Value, Categories.GetData(MovingID, IDTypeEnum.Sibling).FindByID(MovingID.Value).Parent_ID)
        End Sub

    End Class
End Namespace
