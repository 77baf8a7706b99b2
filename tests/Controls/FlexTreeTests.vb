Imports NUnit.Framework
Imports C1.Win.C1FlexGrid
Imports BriroZo.Controls

Namespace BriroZoControlsTests
    ''' <summary>FlexTree holds the print sections and formats: checks pass down and up the tree.</summary>
    <TestFixture()> Public Class FlexTreeTests

        Private Tree As FlexTree
        Private Root, Other As Node
        Private Children() As Node

        <SetUp()> Public Sub MakeTree()
            Tree = New FlexTree()
            Tree.Rows.Count = 0
            Tree.Rows.Fixed = 0
            Tree.Cols.Count = 1
            Tree.Tree.Column = 0
            Root = Tree.AddNode("Buildings", CheckEnum.Unchecked)
            Children = New Node() {Tree.AddNode("A", Root, CheckEnum.Unchecked), Tree.AddNode("B", Root, CheckEnum.Unchecked)}
            Other = Tree.AddNode("Forms", CheckEnum.None)
        End Sub

        <TearDown()> Public Sub DisposeTree()
            Tree.Dispose()
        End Sub

        <Test()> Public Sub ParentFollowsItsChildren()
            Tree.CheckState(Children(0)) = CheckEnum.Checked
            Assert.AreEqual(CheckEnum.Grayed, Tree.CheckState(Root))
            Tree.CheckState(Children(1)) = CheckEnum.Checked
            Assert.AreEqual(CheckEnum.Checked, Tree.CheckState(Root))
            Tree.CheckState(Root) = CheckEnum.Unchecked
            Assert.AreEqual(CheckEnum.Unchecked, Tree.CheckState(Children(0)))
            Assert.AreEqual(CheckEnum.Unchecked, Tree.CheckState(Children(1)))
        End Sub

        <Test()> Public Sub CancelledParentUpdateLeavesTheParent()
            AddHandler Tree.BeforeParentCheckUpdated, Sub(ByRef s As Object, ByRef e As FlexTree.NodeCancelEventArgs) e.Cancel = e.ParentNode Is Root
            Tree.CheckState(Children(0)) = CheckEnum.Checked
            Assert.AreEqual(CheckEnum.Unchecked, Tree.CheckState(Root))
        End Sub

        <Test()> Public Sub AllChecksLeaveNodesWithoutACheckBox()
            Tree.SetCheckStateForAll(CheckEnum.Checked)
            Assert.AreEqual(CheckEnum.Checked, Tree.CheckState(Children(1)))
            Assert.AreEqual(CheckEnum.None, Tree.CheckState(Other))
        End Sub

        <Test()> Public Sub SelectedNodeMovesWithItsChildrenUnlessCancelled()
            Tree.Row = Other.Row.Index
            Dim Cancel As Boolean = True
            AddHandler Tree.BeforeNodeMoved, Sub(ByRef s As Object, ByRef e As FlexTree.NodeMoveCancelEventArgs) e.Cancel = Cancel
            Tree.MoveSelectedNode(NodeMoveEnum.MoveUp)
            Assert.AreEqual("Forms", Tree(Tree.Rows(3).Node))
            Cancel = False
            Tree.MoveSelectedNode(NodeMoveEnum.MoveUp)
            Assert.AreEqual("Forms", Tree(0))
            Assert.AreEqual("B", Tree(Tree.Rows(3).Node))
            Assert.AreEqual(Root, Tree.Rows(3).Node.Parent)
        End Sub

    End Class
End Namespace
