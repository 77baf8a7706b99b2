Imports NUnit.Framework
Imports BriroZo.DynamicMenus

Namespace Framework
    ''' <summary>The mouse menu editor keeps its rows in DynamicMenuData; text boxes show them through DynamicMenuManager.</summary>
    <TestFixture()> Public Class DynamicMenuTests

        Private Shared Store As String = Nothing

        <OneTimeSetUp()> Public Sub Initialize()
            Try
                DynamicMenuData.InitializeDynamicMenus(Function() Store, Sub(XML As String) Store = XML)
            Catch ex As Exception
                ' Already set by an earlier fixture in this process; its store serves as well.
            End Try
        End Sub

        <Test()> Public Sub SavedRowsComeBackAsAMenuForTheirGroup()
            Dim Data As DynamicMenuData = Globals.MasterDynamicMenuData
            Data.Items.Clear()
            Dim Roof As DynamicMenuData.ItemsRow = Data.Items.AddItemsRow("Roof", 2, "TestGroup")
            Data.Items.AddItemsRow("Cracked", 1, "TestGroup", Roof.ID)
            Data.Items.AddItemsRow("Attic", 1, "TestGroup")
            Data.Items.AddItemsRow("Elsewhere", 1, "OtherGroup")
            Data.PersistMenuData()

            ' A fresh load from the store, as at the next start.
            Data.Items.Clear()
            Data.ResetMenuData()
            Assert.AreEqual(4, Data.Items.Rows.Count)

            Dim Menu As New ContextMenuStrip()
            Menu.Items.Add("Cut")
            Dim Manager As New DynamicMenuManager()
            Manager.SurroundingSeparators = DynamicMenuManager.SurroundingSeparatorsType.Both
            Manager.ToolStrip = Menu
            Manager.GroupName = "TestGroup"

            Dim Texts As New List(Of String)
            For Each Item As ToolStripItem In Menu.Items
                Texts.Add(If(TypeOf Item Is ToolStripSeparator, "-", Item.Text))
            Next
            Assert.AreEqual(New String() {"Cut", "-", "Attic", "Roof", "-"}, Texts.ToArray())
            Dim RoofItem As ToolStripMenuItem = DirectCast(Menu.Items(3), ToolStripMenuItem)
            Assert.AreEqual("Cracked", RoofItem.DropDownItems(0).Text)

            ' Changing the group takes the old group's items (and separators) out again.
            Manager.GroupName = "OtherGroup"
            Assert.AreEqual(4, Menu.Items.Count)
            Assert.AreEqual("Elsewhere", Menu.Items(2).Text)
        End Sub

        <Test()> Public Sub LeafItemsRaiseItemClickWithTheirText()
            Dim Data As DynamicMenuData = Globals.MasterDynamicMenuData
            Data.Items.Clear()
            Data.Items.AddItemsRow("Stained", 1, "ClickGroup")
            Dim Menu As New ContextMenuStrip()
            Dim Manager As New DynamicMenuManager()
            Manager.ToolStrip = Menu
            Manager.GroupName = "ClickGroup"
            Dim Clicked As String = Nothing
            AddHandler Manager.ItemClick, Sub(s, e) Clicked = e.Item.Text
            Menu.Items(0).PerformClick()
            Assert.AreEqual("Stained", Clicked)
        End Sub

        ''' <summary>A right-click past the end of the text selects its last word, as on Windows.</summary>
        <Test()> Public Sub RightClickPastTheEndSelectsTheLastWord()
            Using F As New Form(), Box As New RichTextBox()
                Box.Text = "Roof leaks"
                F.Controls.Add(Box)
                F.Show()
                Call New DynamicMenuManager().SelectCharRangeAtPos(Box, New Point(Box.Width - 5, 5))
                Assert.AreEqual("leaks", Box.SelectedText)
            End Using
        End Sub
        <Test()> Public Sub EditorSavesItsTreeAsTheGroupsRows()
            Dim Data As DynamicMenuData = Globals.MasterDynamicMenuData
            Data.Items.Clear()
            Data.Items.AddItemsRow("Gutters", 1, "EditGroup")
            Data.Items.AddItemsRow("Loose", 2, "EditGroup")
            Using F As New Form(), Editor As New DynamicMenuEditor()
                Editor.GroupName = "EditGroup"
                F.Controls.Add(Editor)
                F.Show()
                Dim Tree As TreeView = DirectCast(Editor.Controls.Find("treeMain", True)(0), TreeView)
                Tree.SelectedNode = Tree.Nodes(1)
                ' "Move right" makes "Loose" a child of "Gutters".
                DirectCast(Editor.Controls.Find("btnMoveRt", True)(0), Button).PerformClick()
                Editor.Save(True)
                ' A second save replaces the group's rows, the child too.
                Editor.Save(True)
            End Using
            Data.ResetMenuData()
            Assert.AreEqual(2, Data.Items.Rows.Count)
            Dim Top As DynamicMenuData.ItemsRow() = Data.Items.GetItemsRows("EditGroup")
            Assert.AreEqual(1, Top.Length)
            Assert.AreEqual("Gutters", Top(0).Value)
            Assert.AreEqual("Loose", Top(0).GetItemsRows()(0).Value)
        End Sub
    End Class
End Namespace
