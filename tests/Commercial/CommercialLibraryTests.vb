Imports System.IO
Imports NUnit.Framework
Imports BriroZo.Data
Imports DorraNex.Commercial.Objects

Namespace Commercial
    ''' <summary>The Commercial library editor's work (DorraNex.Commercial.Desktop LibraryEditor, CreateLibraryDialog) on DorraNex.Commercial's library classes.</summary>
    <TestFixture()> Public Class CommercialLibraryTests

        Private Temp As DirectoryInfo

        <SetUp()> Public Sub MakeLibrariesFolder()
            ExtendedPropertiesManager.DataFile = New FileInfo(Path.Combine(CommercialStartTests.FindDataFolder(), "Settings/DorraNex.Commercial.dsxprops"))
            Temp = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ComLibs_" & Guid.NewGuid().ToString("N")))
        End Sub

        <TearDown()> Public Sub RemoveLibrariesFolder()
            Temp.Delete(True)
        End Sub

        ''' <summary>
        ''' A new library takes its lists down to a narrative with text, type and cost (the narrative
        ''' editor's Add, whose row has no Name of its own), and a library copied from it (the create
        ''' dialog) holds that narrative and shows the copied Scope at once.
        ''' </summary>
        <Test()> Public Sub ANewLibraryTakesANarrativeAndItsCopyShowsTheCopiedTexts()
            Dim All As LibrariesCollection = CommercialEditorTests.LibrariesIn(Temp)
            Dim Office As Library = All.Add("Office")
            Office.Scope = "{\rtf1 Offices only.}"
            Dim Drywall As Component = Office.Divisions.Add("Interiors").Sections.Add("Finishes").Categories.Add("Walls").Components.Add("Drywall")
            Drywall.Narratives.Add("Stained drywall", "Repair", "{\rtf1 Find the leak.}", 12.5, 0)

            Dim Copy As Library = All.Add("Office copy", -1, Office)

            Assert.AreEqual("{\rtf1 Offices only.}", Copy.Scope)
            Dim Copied As Narrative = Copy.Divisions.Item(0).Sections.Item(0).Categories.Item(0).Components.Item(0).Narratives.Item(0)
            Assert.AreEqual("Stained drywall", Copied.Summary)
            Assert.AreEqual("Repair", Copied.NarrativeType)
            Assert.AreEqual(12.5!, Copied.CostPerUnit)
        End Sub

        ''' <summary>
        ''' The create and move/copy dialogs (AutoScaleBaseSize forms) reopen at their saved size
        ''' (BriroZo WindowStateManager.Load in their constructors); Mono scaled it again at each
        ''' opening, until their buttons left the screen.
        ''' </summary>
        <Test()> Public Sub ADialogReopensAtItsSavedSize()
            BriroZo.Utils.UI.Forms.WindowStateManager.DataFile = New FileInfo(Path.Combine(Temp.FullName, "dialogs.windowstates"))
            Using First As New Form With {.Name = "ScaledDialog", .AutoScaleBaseSize = New Size(5, 13)}
                First.Show()
                First.Size = New Size(400, 300)
                BriroZo.Utils.UI.Forms.WindowStateManager.Save(First)
            End Using
            Using Again As New Form With {.Name = "ScaledDialog", .AutoScaleBaseSize = New Size(5, 13)}
                BriroZo.Utils.UI.Forms.WindowStateManager.Load(Again)
                Again.Show()
                Assert.AreEqual(New Size(400, 300), Again.Size)
            End Using
        End Sub

    End Class
End Namespace
