' An editor form that loads one group of menu items from a shared data table into a tree, lets the
' user add, rename, remove and move items, and writes the tree back into the table. On load,
' BuildTree turns the group's rows into nodes through the recursive BuildNode. Every button action
' and every change of selection ends in UpdateUI, which enables only the actions that are valid
' for the selected node. Save first deletes the group's rows and then rewrites them from the tree
' through the recursive SaveRow. A mouse press in the test box saves without persisting, so the
' test menu shows edits that are not yet saved.
Option Compare Text

Imports System.ComponentModel

Public Class DynamicMenuEditor
    ''' <summary>
    ''' The test box's starting text, kept so the reset menu item can restore it.
    ''' </summary>
    Private DEF_TESTAREATEXT As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        BriroZo.Utils.UI.Toolbars.MakeControlToolbar(tsTreeView)

        ' This is read after InitializeComponent, because only then does tbTestArea hold its
        ' designer text.
        Me.DEF_TESTAREATEXT = tbTestArea.Text

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' A tree node that records whether it stands for a separator. Separators are stored as a
    ''' single dash but shown as a row of 16 dashes.
    ''' </summary>
    Public Class DynamicItemNode : Inherits TreeNode

        Friend Const PersistedSepChar As Char = "-"c

        ''' <summary>
        ''' This is set only in the constructor, so a node never changes between item and separator
        ''' after it is made.
        ''' </summary>
        Public ReadOnly IsSeparator As Boolean

#Region "Node Settings"

        Private p_LockCase As Boolean = False
        <DefaultValue(False)> _
        Public Property LockCase() As Boolean
            Get
                Return p_LockCase
            End Get
            Set(ByVal value As Boolean)
                ' Only the setter rejects separators; reading LockCase on a separator still
                ' returns False.
                If Me.IsSeparator Then
                    Throw New InvalidOperationException("LockCase cannot be set for separator items")
                End If

                p_LockCase = value
            End Set
        End Property

        Private p_MergeKey As String
        Public Property MergeKey() As String
            Get
                Return p_MergeKey
            End Get
            Set(ByVal value As String)
                If Me.IsSeparator Then
                    Throw New InvalidOperationException("MergeKey cannot be set for separator items")
                End If

                p_MergeKey = value
            End Set
        End Property

#End Region


        Public Sub New(ByVal Text As String)
            ' Only text that equals the single separator character becomes a separator. For
            ' example, "-" gives a node whose Text is 16 dashes and whose IsSeparator is True,
            ' while "--" gives an ordinary item.
            If Text = PersistedSepChar Then
                Me.Text = StrDup(16, PersistedSepChar)
                Me.IsSeparator = True
            Else
                Me.Text = Text
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Selecting the first node raises AfterSelect, which runs UpdateUI.
    ''' </summary>
    Private Sub BuildTree(ByVal MenuTable As DynamicMenuData.ItemsDataTable)
        With treeMain
            .Nodes.Clear()
            .Nodes.AddRange(Array.ConvertAll(MenuTable.GetItemsRows(New String() {Me.GroupName}), AddressOf BuildNode))
            If .Nodes.Count > 0 Then
                .CollapseAll()
                .SelectedNode = .Nodes(0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Recurses through each row's child rows, so the node nesting matches the row hierarchy and
    ''' the node order follows the order in which the rows are returned.
    ''' </summary>
    Private Function BuildNode(ByVal MenuRow As DynamicMenuData.ItemsRow) As DynamicItemNode
        Dim DynNode As New DynamicItemNode(MenuRow.Value)
        Dim DynChildNodes() As DynamicItemNode = Array.ConvertAll(MenuRow.GetItemsRows, AddressOf BuildNode)

        If DynChildNodes.Length > 0 Then
            DynNode.Nodes.AddRange(DynChildNodes)
        End If

        Return DynNode
    End Function

    Private p_GroupName As String
    Property GroupName() As String
        Get
            Return p_GroupName
        End Get
        Set(ByVal value As String)
            p_GroupName = value
            ' Keeps the menu manager on the same group that BuildTree, SaveRow and DeleteGroup
            ' use.
            MainDynamicMenuManager.GroupName = p_GroupName
        End Set
    End Property

    ''' <summary>
    ''' IsChild True appends the new node after the selected node's direct children. False inserts
    ''' it just after the selected node among its siblings. For example, with the selected node at
    ''' index 2, a sibling goes in at 3.
    ''' </summary>
    Private Sub AddNode(ByVal IsChild As Boolean)
        Dim NewKey As String = InputBox("Enter a value for the new menu item." & vbCrLf & _
                                        "(Note: You can type '" & DynamicItemNode.PersistedSepChar & _
                                        "' to create a separator.)", "Add Menu Item")

        If NewKey Is Nothing Then Return
        ' Empty or blank input adds nothing.
        If NewKey.Trim.Length = 0 Then Return

        Dim NewNode As New DynamicItemNode(NewKey)

        Dim CurNode As TreeNode = treeMain.SelectedNode
        If CurNode Is Nothing Then
            treeMain.Nodes.Add(NewNode)
        Else
            Dim ChildIndex As Integer = IIf(IsChild, CurNode.GetNodeCount(False), CurNode.Index + 1)
            Dim ParentNode As TreeNode = IIf(IsChild, CurNode, CurNode.Parent)
            ' The selected node is a root and the new node is a sibling, so it goes into the
            ' tree's own collection.
            If ParentNode Is Nothing Then
                treeMain.Nodes.Insert(ChildIndex, NewNode)
            Else
                ParentNode.Nodes.Insert(ChildIndex, NewNode)
            End If
        End If
        treeMain.SelectedNode = NewNode
    End Sub

    Private Sub RemoveNode()
        ' The cast holds because BuildNode and AddNode create every node in the tree as a
        ' DynamicItemNode.
        Dim SelNode As DynamicItemNode = treeMain.SelectedNode
        Dim ConfirmText As String
        If SelNode.IsSeparator Then
            ConfirmText = "Are you sure you want to remove the selected separator?"
        Else
            ConfirmText = String.Format("Are you sure you want to remove '{0}'?", SelNode.Text)
        End If
        Dim DidConfirm As Boolean = (MsgBox(ConfirmText, _
                        MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirmation Required") = MsgBoxResult.Yes)
        If DidConfirm Then
            SelNode.Remove()
        End If
    End Sub

    Private Sub RenameNode()
        Dim NewText As String

        ' The prompt repeats only while the user types the separator character and answers Yes to
        ' try again. No, or empty input, leaves the text unchanged.
        Do
            NewText = InputBox("Enter a new value for the menu item.", "Add Menu Item", treeMain.SelectedNode.Text)

            If NewText Is Nothing Then Exit Sub
            If NewText.Trim.Length = 0 Then Exit Sub

            If (NewText = DynamicItemNode.PersistedSepChar) AndAlso _
               (MsgBox("You cannot change a menu to a separator." & vbCrLf & _
                       "Would you like to try again?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, _
                       "Can't Convert to Separator") = MsgBoxResult.No) _
                Then Exit Sub
        Loop While NewText = DynamicItemNode.PersistedSepChar

        ' Only the Text changes. Separators never reach this point, because UpdateUI disables
        ' editing for them.
        treeMain.SelectedNode.Text = NewText
    End Sub

    ''' <summary>
    ''' The index of Target is read after Source is removed, so Source takes the position Target
    ''' then holds.
    ''' </summary>
    Private Sub MoveNodeUpDown(ByVal Source As TreeNode, ByVal Target As TreeNode)
        If Not Source.Parent.Equals(Target.Parent) Then Exit Sub

        Source.Remove()

        Dim TargetCollection As TreeNodeCollection
        If Target.Parent Is Nothing Then
            TargetCollection = treeMain.Nodes
        Else
            TargetCollection = Target.Parent.Nodes
        End If
        TargetCollection.Insert(Target.Index, Source)

        treeMain.SelectedNode = Source
    End Sub

    ''' <summary>
    ''' TargetIndex is computed by the caller before Source is removed. For MoveNodeUp, with the
    ''' node at 3 and the previous node at 2, it is reinserted at 2, before its neighbour. For
    ''' MoveNodeDown, with the node at 2 and the next node at 3, the next node shifts to 2 after the
    ''' removal, so inserting at 3 puts the node after it.
    ''' </summary>
    Private Sub MoveNode(ByVal Source As TreeNode, ByVal Target As TreeNode, ByVal TargetIndex As Integer)
        Source.Remove()
        If Target.Parent Is Nothing Then
            treeMain.Nodes.Insert(TargetIndex, Source)
        Else
            Target.Parent.Nodes.Insert(TargetIndex, Source)
        End If
        treeMain.SelectedNode = Source
    End Sub


    Private Sub MoveNodeUp()
        Dim SelNode As TreeNode = treeMain.SelectedNode
        Dim PrevNode As TreeNode = SelNode.PrevNode
        MoveNode(SelNode, PrevNode, PrevNode.Index)
    End Sub

    Private Sub MoveNodeDown()
        Dim SelNode As TreeNode = treeMain.SelectedNode
        Dim NextNode As TreeNode = SelNode.NextNode
        MoveNode(SelNode, NextNode, NextNode.Index)
    End Sub


    Private Sub MoveNodeLeft()
        'Note: Level 0 nodes cannot move left
        Dim SelNode As TreeNode = treeMain.SelectedNode
        Dim ParentNode As TreeNode = SelNode.Parent
        ' The node becomes the sibling right after its former parent. For example, with the parent
        ' at index 1, it goes in at 2. Removing it from the parent's children does not change the
        ' parent's index.
        MoveNode(SelNode, ParentNode, ParentNode.Index + 1)
    End Sub

    ''' <summary>
    ''' The node becomes the last child of its previous sibling. UpdateUI enables this only when
    ''' that sibling exists and is not a separator, so separators never get children.
    ''' </summary>
    Private Sub MoveNodeRight()
        Dim SelNode As TreeNode = treeMain.SelectedNode
        Dim PrevNode As TreeNode = SelNode.PrevNode
        treeMain.Nodes.Remove(SelNode)
        PrevNode.Nodes.Add(SelNode)
        treeMain.SelectedNode = SelNode
    End Sub


    Private Sub UpdateUI()

        Dim HasNodes As Boolean = (treeMain.Nodes.Count <> 0)

        Dim HasSelectedNode As Boolean = (treeMain.SelectedNode IsNot Nothing)

        ' Separators can be removed and moved, but they cannot be renamed or given children.
        Dim SelItemIsSeparator As Boolean = HasSelectedNode AndAlso CType(treeMain.SelectedNode, DynamicItemNode).IsSeparator

        btnAddRight.Enabled = HasSelectedNode AndAlso Not SelItemIsSeparator
        btnEditItem.Enabled = HasSelectedNode AndAlso Not SelItemIsSeparator
        btnRemoveItem.Enabled = HasSelectedNode
        btnMoveLt.Enabled = HasSelectedNode AndAlso (treeMain.SelectedNode.Level > 0)
        btnMoveUp.Enabled = HasSelectedNode AndAlso (treeMain.SelectedNode.PrevNode IsNot Nothing)
        ' Because btnMoveUp is enabled, PrevNode is known to exist before it is cast and read
        ' here.
        btnMoveRt.Enabled = btnMoveUp.Enabled AndAlso _
                            (Not CType(CType(treeMain.SelectedNode, DynamicItemNode).PrevNode, DynamicItemNode).IsSeparator)
        btnMoveDn.Enabled = HasSelectedNode AndAlso (treeMain.SelectedNode.NextNode IsNot Nothing)

        btnAdd.Text = IIf(HasNodes, "Add item below...", "Add new item...")

        toolExpandAll.Enabled = HasNodes
        toolCollapseAll.Enabled = HasNodes
        ' Returns focus to the tree after a button click, so keyboard navigation keeps working.
        treeMain.Select()
    End Sub


    ''' <summary>
    ''' Root nodes are written with sort positions starting at 1 and no parent ID.
    ''' </summary>
    Private Sub SaveGroup()
        Dim LevelSort As Integer = 1

        Dim MenuNode As TreeNode

        For Each MenuNode In treeMain.Nodes
            SaveRow(MenuNode, LevelSort, Nothing)
            LevelSort += 1
        Next MenuNode
    End Sub

    ''' <summary>
    ''' Each row is added first, so its new ID can be passed as the parent of its children, and the
    ''' sort position restarts at 1 in each child list. For example, root A with children B and C
    ''' gives A sort 1 with no parent, B sort 1 under A's ID, and C sort 2 under A's ID. Separators
    ''' are stored back as the single character.
    ''' </summary>
    Private Sub SaveRow(ByVal MenuNode As DynamicItemNode, ByVal LevelSort As Integer, ByVal ParentID As Integer?)
        Dim ValText As String = IIf(MenuNode.IsSeparator, DynamicItemNode.PersistedSepChar, MenuNode.Text)
        Dim MenuRow As DynamicMenuData.ItemsRow = MasterDynamicMenuData.Items.AddItemsRow(ValText, LevelSort, Me.GroupName, ParentID)

        LevelSort = 1
        Dim ChildNode As DynamicItemNode

        For Each ChildNode In MenuNode.Nodes
            SaveRow(ChildNode, LevelSort, MenuRow.ID)
            LevelSort += 1
        Next ChildNode
    End Sub

    ''' <summary>
    ''' Quotes in the group name are doubled so the filter stays valid. A null name matches an empty
    ''' group value.
    ''' </summary>
    Private Sub DeleteGroup()
        Dim MenuRow As DynamicMenuData.ItemsRow
        ' Every row of the group, the children too, so none is left behind without its parent.
        For Each MenuRow In MasterDynamicMenuData.Items.Select(String.Format("[Group] = '{0}'", If(GroupName, "").Replace("'", "''")))
            MenuRow.Delete()
        Next
        ' Commits the deletions so the deleted rows leave the table before SaveGroup adds the new
        ' ones.
        MasterDynamicMenuData.Items.AcceptChanges()
    End Sub

    Public Sub Save(ByVal Persist As Boolean)
        ' Deleting before saving keeps the group's rows from being written twice.
        DeleteGroup()
        SaveGroup()

        ' With False, the changes stay in memory only; the test area uses this.
        If Persist Then MasterDynamicMenuData.PersistMenuData()
    End Sub

    Public Sub Reset(ByVal Prompt As Boolean)
        If Prompt Then
            If MsgBox("You are about to reset your menu to the last-saved state." & vbCrLf & _
                      "This will discard all of your changes." & vbCrLf & vbCrLf & _
                      "Are you sure you want to reset your menu?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, _
                    "Reset Menu") = MsgBoxResult.No _
                            Then Exit Sub
        End If


        ' With Prompt False, the data is reset but the tree is not rebuilt, so the tree keeps its
        ' current nodes.
        MasterDynamicMenuData.ResetMenuData()

        If Prompt Then
            BuildTree(MasterDynamicMenuData.Items)
            UpdateUI()
        End If
    End Sub


    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' The tree is filled only when this check passes, which keeps it from being filled during
        ' design-time loading.
        If Utils.Development.IsRunTime() Then
            BuildTree(MasterDynamicMenuData.Items)
            UpdateUI()
        End If
    End Sub

    Private Sub treeMain_AfterSelect(ByVal Sender As Object, ByVal E As TreeViewEventArgs) Handles treeMain.AfterSelect
        UpdateUI()
    End Sub

    Private Sub TestMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TestMenu.ItemClicked
        Select Case True
            Case e.ClickedItem Is miResetTestAreaText
                tbTestArea.Text = Me.DEF_TESTAREATEXT

        End Select
    End Sub

    ''' <summary>
    ''' Text that starts with "[" passes False as the last argument; all other text passes True.
    ''' </summary>
    Private Sub dmmMain_ItemClick(ByVal Sender As Object, ByVal E As DynamicMenuItemEventArgs) Handles MainDynamicMenuManager.ItemClick
        Dim ItemText As String = E.Item.Text

        MainDynamicMenuManager.ReplaceSelection(tbTestArea, ItemText, _
                                                Not ItemText.StartsWith("["))
    End Sub

    Private Sub ButtonHandler(ByVal Sender As Object, ByVal E As EventArgs) Handles btnAdd.Click, _
                                                            btnEditItem.Click, _
                                                            btnAddRight.Click, _
                                                            btnRemoveItem.Click, _
                                                            btnMoveDn.Click, _
                                                            btnMoveUp.Click, _
                                                            btnMoveLt.Click, _
                                                            btnMoveRt.Click

        ' One handler serves all eight buttons and picks the action by matching the sender.
        ' UpdateUI then runs after any of them.
        Select Case True
            Case Sender Is btnAdd
                AddNode(False)
            Case Sender Is btnAddRight
                AddNode(True)
            Case Sender Is btnEditItem
                RenameNode()
            Case Sender Is btnRemoveItem
                RemoveNode()
            Case Sender Is btnMoveLt
                MoveNodeLeft()
            Case Sender Is btnMoveRt
                MoveNodeRight()
            Case Sender Is btnMoveUp
                MoveNodeUp()
            Case Sender Is btnMoveDn
                MoveNodeDown()

        End Select

        UpdateUI()
    End Sub

    Private Sub tsTreeView_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsTreeView.ItemClicked
        Select Case True
            Case e.ClickedItem Is toolExpandAll
                treeMain.ExpandAll()

            Case e.ClickedItem Is toolCollapseAll
                treeMain.CollapseAll()
        End Select
    End Sub

    Private Sub tbTestArea_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbTestArea.MouseDown
        ' Writes the current tree into the in-memory data and rebuilds the test menu before it
        ' opens, so unsaved edits can be tried out.
        Save(False)
        MainDynamicMenuManager.UpdateMenu()
    End Sub
End Class
