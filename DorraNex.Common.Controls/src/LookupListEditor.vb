' Edits an ordered list of strings in a list box, driven by an ActiveBar toolbar with add, edit,
' delete, move-up and move-down tools. InitFrom loads strings from an Objects.LookupList and
' clears the dirty flag. Toolbar clicks act on the list box, and every data change sets IsDirty.
' CopyTo writes the edited order back into a LookupList and can save it. UpdateToolbar recomputes
' which tools are enabled from the selection, item count and the control's Enabled state, and runs
' after loading, selection changes, data changes, moves and Enabled changes.
Partial Public Class LookupListEditor
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        abHelper = New ActiveBarHelper(Me.abMain, Me.dlbMain)

        With abHelper
            ' Only Add is enabled up front; the others wait for UpdateToolbar to see a selection.
            .AddCommonTool("toolAdd", -1).Enabled = True
            .AddCommonTool("toolEdit", -1)
            .AddCommonTool("toolDelete", -1)
            .AddCommonTool("toolMoveUp", -1)
            .AddCommonTool("toolMoveDown", -1)
        End With
    End Sub

    Protected _IsDirty As Boolean
    Private WithEvents abHelper As ActiveBarHelper

    Public Sub InitFrom(ByVal LookupList As Objects.LookupList, Optional ByVal PreSelectedItem As String = "")
        ' Loading resets the flag, so IsDirty reports only changes made after this call.
        _IsDirty = False

        With Me.dlbMain
            With .Items
                .Clear()
                Dim li As String
                If Not LookupList Is Nothing Then
                    For Each li In LookupList
                        .Add(li)
                    Next
                End If
            End With

            ' IndexOf returns -1 when the item is absent, including the default "", which leaves
            ' nothing selected.
            .SelectedIndex = .Items.IndexOf(PreSelectedItem)
        End With

        UpdateToolbar()
    End Sub

    Public Property SelectedItem() As String
        Get
            Return dlbMain.SelectedItem
        End Get
        Set(ByVal value As String)
            dlbMain.SelectedItem = value
        End Set
    End Property

    Public Sub CopyTo(ByVal LookupList As Objects.LookupList, Optional ByVal Save As Boolean = False)
        ' The target's previous contents are discarded, and the editor's current order replaces
        ' them.
        LookupList.Clear()

        Dim li As String
        For Each li In dlbMain.Items
            LookupList.Add(li)
        Next

        If Save Then LookupList.Save()
    End Sub

    Private Sub UpdateToolbar()
        Dim Idx As Integer = dlbMain.SelectedIndex

        With Me.abHelper
            ' Every tool is also gated on Me.Enabled. With three items, index 2 enables MoveUp but
            ' disables MoveDown because 2 < 2 fails. Index 0 disables MoveUp, and -1 leaves only
            ' Add enabled.
            DirectCast(.Tools("toolAdd"), ActiveBarLibrary.ITool).Enabled = Me.Enabled

            DirectCast(.Tools("toolEdit"), ActiveBarLibrary.ITool).Enabled = Me.Enabled AndAlso Idx >= 0
            DirectCast(.Tools("toolDelete"), ActiveBarLibrary.ITool).Enabled = Me.Enabled AndAlso Idx >= 0
            DirectCast(.Tools("toolMoveUp"), ActiveBarLibrary.ITool).Enabled = Me.Enabled AndAlso Idx > 0
            DirectCast(.Tools("toolMoveDown"), ActiveBarLibrary.ITool).Enabled = Me.Enabled AndAlso Idx >= 0 AndAlso Idx < dlbMain.Items.Count - 1
        End With
    End Sub

    Private Sub dlbMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dlbMain.SelectedIndexChanged
        UpdateToolbar()
    End Sub

    Private Sub abHelper_ToolClicked(ByVal sender As Object, ByVal e As ActiveBarHelper.ABHelperClickEventArgs) Handles abHelper.ToolClicked
        With Me.dlbMain
            Select Case e.Tool.Name
                Case "toolAdd"
                    .PromptForNewItem()
                Case "toolEdit"
                    .RenameSelected()
                Case "toolDelete"
                    .DeleteSelected()
                Case "toolMoveUp"
                    ' The toolbar is refreshed after the swap so the move tools match the new
                    ' position.
                    .SwapRows(.SelectedIndex, .SelectedIndex - 1)
                    UpdateToolbar()
                Case "toolMoveDown"
                    .SwapRows(.SelectedIndex, .SelectedIndex + 1)
                    UpdateToolbar()
            End Select
        End With
    End Sub

    <ComponentModel.Browsable(False), _
     ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return _IsDirty
        End Get
    End Property

    Private Sub dlbMain_DataChanged() Handles dlbMain.DataChanged
        ' Any change marks the editor dirty; only InitFrom clears the flag.
        Me._IsDirty = True
        UpdateToolbar()
    End Sub

    Private Sub LookupListEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Attach runs at Load time, and any exception it throws is caught so loading
            ' continues.
            abHelper.Attach(dlbMain)
        Catch ex As Exception

        End Try
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return dlbMain.Items.Count
        End Get
    End Property

    Private Sub LookupListEditor_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Because every tool depends on Me.Enabled, toggling it must re-evaluate the toolbar.
        UpdateToolbar()
    End Sub
End Class
