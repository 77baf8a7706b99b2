' Lets the user edit one preset's print format items through a tree of groups and their items,
' next to the single item editor pfoeMain. ReadFrom takes a preset row, points _Options at its
' item rows, builds the tree on its first call, and loads the selected item into the editor. When
' the user moves the selection, the editor's values are first written back to the item being left.
' The new item is then loaded and the dirty flag cleared. WriteTo copies the shown preset's items
' to another preset, and SaveOptions pushes every pending row change in _Options to the database.
Imports BriroZo.Interfaces
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccessTableAdapters
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess
Namespace Controls
Public Class PrintFormatEditor
    Implements IReadWriteRowValues

    ''' <summary>
    ''' The preset being shown, set by ReadFrom; GetRowFromNode and WriteTo use its ID to pick rows.
    ''' </summary>
    Private _Preset As PrintFormatPresetsRow
    ''' <summary>
    ''' Item rows of the shown preset; after WriteTo it also holds rows for the target preset, so
    ''' lookups always include a preset ID.
    ''' </summary>
    Private _Options As PrintFormatObjectsDataTable

    Private Function BuildOptionNode(ByVal Item As PrintFormatObjectsRow) As TreeNode
        Dim ReturnValue = New TreeNode(Item.DisplayName)
        ' GetRowFromNode reads this Name back, with the parent node's Tag as the group name.
        ReturnValue.Tag = Item.Name
        Return ReturnValue
    End Function
    Private Function BuildGroupNode(ByVal Item As PrintFormatGroupsRow) As TreeNode
        ' Reads _Options, so ReadFrom must set _Options before it builds the tree.
        Dim GroupRows = _Options.Select(String.Format("GroupName = '{0}'", Item.Name))
        Dim GroupNode = New TreeNode(Item.DisplayName)
        GroupNode.Tag = Item.Name
        GroupNode.Nodes.AddRange(Array.ConvertAll(Of PrintFormatObjectsRow, TreeNode)(GroupRows, AddressOf BuildOptionNode))
        Return GroupNode
    End Function
    Private Sub BuildTree()
        ' Every group row is taken without a filter; the item nodes come from the _Options present
        ' at that first build.
        Dim GroupRows() = PrintFormatGroupsReference.Select()
        treeGroups.Nodes.Clear()
        treeGroups.Nodes.AddRange(Array.ConvertAll(Of PrintFormatGroupsRow, TreeNode)(GroupRows, AddressOf BuildGroupNode))
        treeGroups.CollapseAll()
    End Sub
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Me.DirtyStateManager.Link(Me.pfoeMain.DirtyStateManager)
    End Sub
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)
        If Me.DirtyStateManager.IsDirty Then
            ' Answering No cancels validation, so the control keeps focus and the edits stay; Yes
            ' lets focus leave and the edits are dropped.
            e.Cancel = MsgBox("You have unsaved changes. If you continue, these changes will be lost. Continue anyway?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Attention") = MsgBoxResult.No
        End If

    End Sub
    Private Sub treeGroups_BeforeSelect(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles treeGroups.BeforeSelect
        ' Only moves made by the user write back; the selection set in code by ReadFrom skips
        ' this.
        If e.Action = TreeViewAction.ByMouse OrElse e.Action = TreeViewAction.ByKeyboard Then
            ' A group with no items maps to no row, so nothing is written for it.
            If Me.treeGroups.SelectedNode IsNot Nothing AndAlso _
                (Me.treeGroups.SelectedNode.Level = 1 OrElse Me.treeGroups.SelectedNode.FirstNode IsNot Nothing) Then
                Me.pfoeMain.WriteTo(GetRowFromNode(Me.treeGroups.SelectedNode))
            End If
        End If
    End Sub
    Private Sub treeGroups_AfterSelect(ByVal Sender As Object, ByVal E As TreeViewEventArgs) _
        Handles treeGroups.AfterSelect
        If E.Action = TreeViewAction.ByMouse OrElse E.Action = TreeViewAction.ByKeyboard Then
            Dim SelectedOptionRow As DataRow
            ' Clicking a group loads its first item, so the group and that item show the same row.
            Select Case E.Node.Level
                Case 0 : SelectedOptionRow = GetRowFromNode(E.Node.FirstNode)
                Case 1 : SelectedOptionRow = GetRowFromNode(E.Node)
            End Select
            Me.pfoeMain.ReadFrom(SelectedOptionRow)
            Me.DirtyStateManager.IsDirty = False
        End If
    End Sub
    Private Sub pfoeMain_ResetRequested(ByVal Sender As Object, ByVal E As PrintFormatObjectEditor.ResetRequestedEventArgs) _
        Handles pfoeMain.ResetRequested
        ' Static, so one adapter is kept across calls.
        Static Dim OptionAdapter As PrintFormatObjectsTableAdapter = New PrintFormatObjectsTableAdapter
        ' Refills the rows picked by the event's preset, group and name; re-reading the selected
        ' node then shows the refilled values.
        OptionAdapter.FillReset(_Options, E.PresetID, E.GroupName, E.Name)
        Me.pfoeMain.ReadFrom(GetRowFromNode(treeGroups.SelectedNode))
    End Sub
    Public Sub ReadFrom(ByVal SourceRow As System.Data.DataRow) Implements BriroZo.Interfaces.IReadWriteRowValues.ReadFrom
        Static m_InitialFillDone As Boolean
        ' Off while loading, so filling the editor does not mark the control dirty.
        Me.DirtyStateManager.Enabled = False
        ' Taken before _Options changes, so the same item stays selected when another preset is
        ' loaded.
        Dim SelectedOption = treeGroups.SelectedNode
        'Fill the _Options table with those rows associated with the selected print preset
        _Preset = SourceRow
        _Options = _Preset.PrintFormatObjects
        ' Later presets reuse the nodes built here; their Tags are looked up in the new _Options.
        If Not m_InitialFillDone Then
            Me.BuildTree()
            m_InitialFillDone = True
        End If
        ' At least one group node must exist. The node selected on entry stays selected (the first
        ' item when there is none), and the editor loads that node.
        If SelectedOption Is Nothing Then SelectedOption = treeGroups.Nodes(0).FirstNode
        treeGroups.SelectedNode = SelectedOption
        pfoeMain.ReadFrom(GetRowFromNode(SelectedOption))
        Me.DirtyStateManager.Enabled = True
        Me.DirtyStateManager.IsDirty = False
    End Sub
    ''' <summary>
    ''' Save As: written to another preset, the items shown are copied to that preset (over its
    ''' own items of the same name), for SaveOptions to store. Written to the preset shown, there
    ''' is nothing to copy.
    ''' </summary>
    Public Function WriteTo(ByVal TargetRow As System.Data.DataRow) As Boolean Implements _
        BriroZo.Interfaces.IReadWriteRowValues.WriteTo
        Dim Target As PrintFormatPresetsRow = TryCast(TargetRow, PrintFormatPresetsRow)
        ' Returns True without copying when the target is not a preset row, no preset is loaded,
        ' or the target is the shown preset.
        If Target Is Nothing OrElse _Preset Is Nothing OrElse Target.ID = _Preset.ID Then Return True
        ' Brings in the target's stored items, so a same-named item is updated rather than added
        ' twice.
        _Options.Merge(PrintFormatPresetsCollection.GetPrintFormatObjects(Target.ID))
        For Each Source As PrintFormatObjectsRow In _Options.Select(String.Format("Preset_ID = {0}", _Preset.ID))
            Dim Copy As PrintFormatObjectsRow = _Options.FindByPreset_IDNameGroupName(Target.ID, Source.Name, Source.GroupName)
            Dim IsNew As Boolean = Copy Is Nothing
            If IsNew Then
                Copy = _Options.NewPrintFormatObjectsRow()
                Copy.Preset_ID = Target.ID
            End If
            For Each Column As DataColumn In _Options.Columns
                ' Read-only columns are left as they are.
                If Not Column.ReadOnly Then Copy(Column) = Source(Column)
            Next
            ' Added only after all its values are set.
            If IsNew Then _Options.AddPrintFormatObjectsRow(Copy)
        Next
        Return True
    End Function
    Public Sub SaveOptions()
        ' Puts the editor's unsaved values into their row before the update.
        pfoeMain.WriteTo(GetRowFromNode(treeGroups.SelectedNode))
        Static Dim OptionAdapter As PrintFormatObjectsTableAdapter = New PrintFormatObjectsTableAdapter
        OptionAdapter.Update(_Options)
    End Sub
    Private Function GetRowFromNode(ByVal Node As TreeNode) As PrintFormatObjectsRow
        ' A group stands for its first item, as shown in the editor.
        If Node IsNot Nothing AndAlso Node.Level = 0 Then Node = Node.FirstNode
        ' No selection, or a group without items, gives Nothing.
        If Node Is Nothing Then Return Nothing
        ' The key is the shown preset's ID, the item name and the group name.
        Return _Options.FindByPreset_IDNameGroupName(_Preset.ID, Node.Tag, Node.Parent.Tag)
    End Function
End Class
End Namespace
