' Asks the user to confirm deleting one data row and, on Delete, removes it and saves. Callers
' pass either the row or a collection whose current row is the target. Both paths resolve the
' owning collection, fill the caption and labels with its singular type name and the row's name
' column, and return the result of UI.Forms.Display.
Imports DorraNex.Common.DAL.Collections
Imports BriroZo.Utils

Namespace Forms
Partial Public Class ConfirmDeleteDialog : Inherits Form

    ''' <summary>
    ''' Passes Nothing as the parent form.
    ''' </summary>
    Public Shared Function Prompt(ByVal Item As DataRow, ByVal NameCol As String) As DialogResult
        Return Prompt(Item, NameCol, Nothing)
    End Function
    Public Shared Function Prompt(ByVal Item As DataRow, ByVal NameCol As String, ByVal ParentForm As Form) As DialogResult
        Dim ConfirmDeleteDialog As New ConfirmDeleteDialog(Item, NameCol)
        Return UI.Forms.Display(ConfirmDeleteDialog, ParentForm)
    End Function
    Public Shared Function Prompt(ByVal Items As IVCollectionBase, ByVal NameCol As String) As DialogResult
        Return Prompt(Items, NameCol, Nothing)
    End Function
    Public Shared Function Prompt(ByVal Items As IVCollectionBase, ByVal NameCol As String, ByVal ParentForm As Form) As DialogResult
        Dim ConfirmDeleteDialog As New ConfirmDeleteDialog(Items, NameCol)
        Return UI.Forms.Display(ConfirmDeleteDialog, ParentForm)
    End Function

    Public ReadOnly DataRow As DataRow
    Public ReadOnly Items As Dal.Collections.IVCollectionBase
    Public ReadOnly NameCol As String

    Private Sub New(ByVal DataRow As DataRow, ByVal NameCol As String)
        InitializeComponent()
        Me.DataRow = DataRow
        ' The collection is looked up from the row so that the delete handler can save and refresh
        ' through it.
        Items = IVCollectionBase.GetIVCollection(Me.DataRow)
        Me.NameCol = NameCol

        Dim TypeName As String = Items.IVTypeName(BriroZo.Enums.NameTypeEnum.Singular)
        ' Designer text works as a format template: {0} receives the type name, and text without a
        ' placeholder is left unchanged.
        Me.Text = String.Format(Me.Text, TypeName)
        Me.lblItemType.Text = String.Format(Me.lblItemType.Text, TypeName)
        ' CStr throws if the name column holds DBNull.
        Me.lblItemToDelete.Text = CStr(DataRow(NameCol))
    End Sub

    Private Sub New(ByVal Items As IVCollectionBase, ByVal NameCol As String)
        InitializeComponent()
        ' The target is the row that is current when the dialog is built.
        Me.DataRow = Items.CurrentRow
        Me.Items = Items
        Me.NameCol = NameCol

        Dim TypeName As String = Items.IVTypeName(BriroZo.Enums.NameTypeEnum.Singular)
        Me.Text = String.Format(Me.Text, TypeName)
        Me.lblItemType.text = String.Format(Me.lblItemType.text, TypeName)
        Me.lblItemToDelete.text = CStr(Me.DataRow(NameCol))
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        ' Lets the wait cursor paint before the blocking save.
        Application.DoEvents()
        ' Marks the row deleted; Save persists it and ResetBindings refreshes bound controls.
        Me.DataRow.Delete()
        With Items
            .Save()
            .ResetBindings()
        End With
        Cursor = Cursors.Default
        Application.DoEvents()
        DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
