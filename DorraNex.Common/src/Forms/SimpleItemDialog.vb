' Provides a small edit dialog for one text column of a data row, either for an existing row or
' for a collection in a given edit mode. The two shared Display functions build the dialog and
' show it through UI.Forms.Display. The base class's LoadFromData, SaveToData and ValidateForm
' hooks are overridden to move the name between the text box and the column chosen by NameField.
' Every transfer goes through ItemName, so values are trimmed both when loaded and when saved.
Option Compare Text

Imports BriroZo.Enums
Imports BriroZo.Utils
Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.Forms.BaseForms
Imports DorraNex.Common.Controls

Namespace Forms

Public Class SimpleItemDialog
    Inherits ItemEditDialogBase

    Protected Const cstrAddNewNamePrompt As String = "Enter a name for the new {0}:"
    Protected Const cstrUpdateNamePrompt As String = "Enter a new name for the {0}:"

    Public Shared Function Display(ByVal Item As DataRow, Optional ByVal NameField As String = "Name", Optional ByVal ParentForm As Windows.Forms.Form = Nothing) As System.Windows.Forms.DialogResult

        Dim dlg As New SimpleItemDialog(Item, NameField)
        Return UI.Forms.Display(dlg, ParentForm)

    End Function

    Public Shared Function Display(ByVal ItemCollection As IVCollectionBase, ByVal EditMode As EditModeEnum, Optional ByVal NameField As String = "Name", Optional ByVal ParentForm As Windows.Forms.Form = Nothing) As System.Windows.Forms.DialogResult

        Dim dlg As New SimpleItemDialog(ItemCollection, EditMode, NameField)
        Return UI.Forms.Display(dlg, ParentForm)

    End Function

    ''' <summary>
    ''' NameField is assigned only after the base constructor and InitializeComponent have run, and
    ''' it is read-only after that.
    ''' </summary>
    Private Sub New(ByVal Item As DataRow, Optional ByVal NameField As String = "Name")

        MyBase.New(Item)

        InitializeComponent()

        Me.NameField = NameField

    End Sub

    Private Sub New(ByVal ItemCollection As IVCollectionBase, ByVal EditMode As EditModeEnum, Optional ByVal NameField As String = "Name")

        MyBase.New(ItemCollection, EditMode)

        InitializeComponent()

        Me.NameField = NameField

    End Sub

    ''' <summary>
    ''' This is the column that is read, written and used for the length limit. It defaults to
    ''' "Name".
    ''' </summary>
    Public ReadOnly NameField As String

    ''' <summary>
    ''' Any text change, including one from the ItemName setter, sets the dirty flag. That is why
    ''' LoadFromData turns the dirty-state manager off around its own assignment.
    ''' </summary>
    Private Sub tbName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName.TextChanged

        DirtyStateManager.IsDirty = True

    End Sub

    ''' <summary>
    ''' Trimming happens in both directions, so a whitespace-only entry reads back as an empty
    ''' string.
    ''' </summary>
    Public Property ItemName() As String
        Get
            Return tbName.Text.Trim
        End Get
        Set(ByVal value As String)
            tbName.Text = value.Trim
        End Set
    End Property

    Protected Overrides Sub LoadFromData()

        ' This is turned off so that filling the text box during load does not count as a user
        ' edit.
        DirtyStateManager.Enabled = False

        Dim bAddNew As Boolean = (EditMode = EditModeEnum.AddNew)

        ' In AddNew mode this uses the "Enter a name for the new {0}:" prompt, and in other modes
        ' the update prompt. Either way, {0} is filled with the collection's singular type name.
        MainGroupBox.Text = String.Format(IIf(bAddNew, cstrAddNewNamePrompt, cstrUpdateNamePrompt), Items.IVTypeName(NameTypeEnum.Singular))
        Dim iMaxLength As Integer = ActiveItem.Table.Columns(NameField).MaxLength
        ' DataColumn.MaxLength is -1 when the column has no limit. Only a non-negative value is
        ' copied, so the text box otherwise keeps its own limit.
        If iMaxLength >= 0 Then tbName.MaxLength = iMaxLength
        ItemName = ActiveItem.Item(NameField)

        DirtyStateManager.Enabled = True

    End Sub

    Protected Overrides Sub SaveToData()

        ActiveItem.Item(NameField) = ItemName

    End Sub

    Protected Overrides Function ValidateForm() As System.String

        ' For example, "   " trims to "", which has length 0, so the dialog returns the blank-name
        ' message. Returning Nothing signals success.
        If ItemName.Length = 0 Then Return "Name can't be blank"

        Return Nothing

    End Function

End Class

End Namespace
