' Lets the user pick a print format preset, edit it in the embedded editor, and then save it, save
' it as a new or replacement preset, delete it, or close. The preset combo box is bound to the
' shared presets collection, and its current row decides what the editor shows. LoadedRow
' remembers which row the editor was last filled from. That way unsaved edits are written back to
' that row even after the current row has moved. Every save writes the editor into a row, saves
' the collection, and then saves the editor's options.
Option Compare Text
Option Explicit On

Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess
Imports DorraNex.Common.Forms
Imports DorraNex.Common.Printing.Formatting.DAL

Namespace Forms
Public Class PrintFormatDialog

    ''' <summary>
    ''' Shows a new dialog with the given preset made current, opened over ParentForm, and returns
    ''' how it was closed.
    ''' </summary>
    Public Overloads Shared Function Display(ByVal Preset As PrintFormatPresetsRow, _
                                             ByVal ParentForm As Form) As DialogResult
        Display = BriroZo.Utils.UI.Forms.Display(New PrintFormatDialog(Preset), ParentForm)
    End Function

    Private Presets As PrintFormatPresetsCollection
    Private LoadedRow As PrintFormatPresetsRow

    ''' <summary>
    ''' Binding to the global collection is skipped at design time, so the designer can build the
    ''' form without data.
    ''' </summary>
    Private Sub New(ByVal Preset As PrintFormatPresetsRow)
        InitializeComponent()
        If BriroZo.Utils.Development.IsRunTime Then
            Presets = Globals.MainPrintFormatPresetsCollection
            Presets.CurrentRow = Preset
        End If
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        If BriroZo.Utils.Development.IsRunTime Then
            ' Binding the collection lets combo selection drive CurrentRow; linking the dirty
            ' state managers lets this form follow the editor's unsaved changes.
            cboPresetName.DataSource = Presets
            DirtyStateManager.Link(pfeMain.DirtyStateManager)
        End If
    End Sub

    Private Sub CreatePreset()
        ' A cancelled or blank entry trims to length zero and ends without changes.
        Dim Value As String = InputBox("Enter a Preset Name", "Preset Name")
        If Value IsNot Nothing Then
            If Value.Trim.Length = 0 Then Exit Sub
            ' A matching name turns this into a replace, after a Yes answer.
            Dim Preset As PrintFormatPresetsRow = Presets.FindRow("Name", Value)
            If Preset IsNot Nothing Then
                Dim Message As String = _
                    String.Format("A Preset with the Name '{0}' already exists.{1}" & _
                                  "Do you want to replace it?", Value, ControlChars.NewLine)
                If MsgBox(Message, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Decision Required") = MsgBoxResult.No Then
                    Exit Sub
                End If
            Else
                Preset = Presets.CreateNewRow
            End If
            Preset.Name = Value
            Presets.Save(Preset)
            pfeMain.WriteTo(Preset)
            pfeMain.SaveOptions()
            ' The new or replaced row becomes both loaded and current, so the combo box and the
            ' editor agree on it.
            LoadedRow = Preset
            Presets.CurrentRow = Preset
        End If
    End Sub

    Private Sub UpdatePreset()
        ' The selection is kept as group and child indexes so it can be restored by position after
        ' the editor reloads. For example, selecting the group at index 2 restores its first
        ' child.
        Dim GroupIndex, NodeIndex As Integer
        Dim Node As TreeNode = pfeMain.treeGroups.SelectedNode
        If Node.Level = 0 Then
            GroupIndex = Node.Index
            NodeIndex = Node.FirstNode.Index
        Else
            GroupIndex = Node.Parent.Index
            NodeIndex = Node.Index
        End If
        Node = Nothing
        pfeMain.WriteTo(Presets.CurrentRow)
        Presets.Save()
        pfeMain.SaveOptions()
        pfeMain.ReadFrom(Presets.CurrentRow)
        pfeMain.treeGroups.SelectedNode = pfeMain.treeGroups.Nodes(GroupIndex).Nodes(NodeIndex)
    End Sub

    Private Sub cboPresetName_SelectedIndexChanged(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles cboPresetName.SelectedIndexChanged
        If pfeMain.DirtyStateManager.IsDirty Then
            Dim Message As String = "You have unsaved changes. If you continue these changes will be lost." & _
                ControlChars.NewLine & "Do you want to save your changes?"


            Select Case MsgBox(Message, MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, Nothing)
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    ' CurrentRow has already moved to the new choice, so the edits go to
                    ' LoadedRow, the row they came from. Answering No reloads the editor below,
                    ' which drops them.
                    pfeMain.WriteTo(LoadedRow)
                    Presets.Save()
                    pfeMain.SaveOptions()
                Case Else
                    'Do nothing
            End Select
        End If
        pfeMain.ReadFrom(Presets.CurrentRow)
        LoadedRow = Presets.CurrentRow
        ' Delete is disabled while the factory preset is selected.
        btnDelete.Enabled = PrintFormatPresetsDataTable.FactoryPresetID <> cboPresetName.SelectedValue
    End Sub

    Private Sub Button_Click(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles _
        btnSave.Click, btnSaveAs.Click, btnDelete.Click, btnClose.Click
        ' Dispatches on whichever button raised the click.
        Select Case True
            Case Sender Is btnSave
                UpdatePreset()
            Case Sender Is btnSaveAs
                CreatePreset()
            Case Sender Is btnDelete
                DorraNex.Common.Forms.ConfirmDeleteDialog.Prompt(Presets.CurrentRow, "Name", ParentForm)
            Case Sender Is btnClose
                DialogResult = DialogResult.Cancel
                Me.Close()
        End Select
    End Sub
End Class
End Namespace
