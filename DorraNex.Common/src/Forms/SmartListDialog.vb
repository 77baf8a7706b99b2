' Opens a larger dialog showing the same view, collection, caption and reorder setting as an
' existing SmartList. The title template is filled with the collection's singular type name. That
' filled title then serves as the key for restoring the window position on open and saving it on
' close. A double-click on an item, or the Enter key, closes the dialog with OK. Toolbar clicks
' are passed back to the source list's HandleToolItem.
Option Compare Text

Imports BriroZo.Utils
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.Controls

Namespace Forms

''' <summary>Small dialog to display a full SmartList</summary>
Public Class SmartListDialog

    Public Shared Function Display(ByVal ListToExpand As SmartList) As System.Windows.Forms.DialogResult

        ' The source list's ParentForm becomes the owner, so the dialog relates to the same form
        ' as the list it expands.
        Dim ExpandedList As New SmartListDialog(ListToExpand)
        Return UI.Forms.Display(ExpandedList, ListToExpand.ParentForm)

    End Function

    Private Sub New(ByVal SourceList As SmartList)

        InitializeComponent()

        Me.SourceList = SourceList
        ' The title must be formatted before PositionForm and SavePosition use Text as their key.
        ' Otherwise every expanded list would share one stored position.
        Me.Text = String.Format(Me.Text, SourceList.Items.IVTypeName(BriroZo.Enums.NameTypeEnum.Singular))

        UI.Forms.WindowStateManager.PositionForm(Me, Text, BriroZo.Enums.PositionTypeEnum.CenterParent, True)

        With Me.slItems

            .SmartListView = SourceList.SmartListView
            .Items = SourceList.Items
            .Text = SourceList.Text
            .AllowReorder = SourceList.AllowReorder

        End With

    End Sub

    Public ReadOnly SourceList As SmartList

    ''' <summary>
    ''' This returns the inner list's collection, which was assigned from the source list's Items in
    ''' the constructor.
    ''' </summary>
    Public ReadOnly Property Items() As IVCollectionBase
        Get
            Return slItems.Items
        End Get
    End Property

    Private Sub slItems_ItemDoubleClicked(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ItemDoubleClickedEventArgs) Handles slItems.ItemDoubleClicked

        ' The double-click is marked handled and the dialog closes with OK, so callers treat a
        ' double-click as selecting that item.
        e.Handled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub slItems_ToolClicked(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ToolClickedEventArgs) Handles slItems.ToolClicked

        e.Handled = True
        ' The tool action runs against the original SmartList rather than the copy in this dialog.
        SourceList.HandleToolItem(e.Tool)

    End Sub

    Private Sub SmartListDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        UI.Forms.WindowStateManager.SavePosition(Me, Me.Text)

    End Sub

    Private Sub SmartListDialog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Pressing Enter closes with OK, the same as a double-click.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

End Class

End Namespace
