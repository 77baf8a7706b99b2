' Edits one item's name and rich-text notes in a modal dialog built on a base form that supplies
' the active item, edit mode and dirty tracking. Display builds the dialog from a collection and
' edit mode and shows it. The base class calls LoadFromData to fill the fields, ValidateForm to
' check them and SaveToData to write them back.
Option Explicit On
Option Infer On

Imports System.Windows.Forms
Imports BriroZo.Enums
Imports BriroZo.Utils.UI
Imports BriroZo.Persistence
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.DAL.Objects
Imports DorraNex.Common.Controls

Namespace Forms
Public Class ItemWithNotesDialog

    Protected Const cstrAddNewNamePrompt As String = "Enter a name for the new {0}:"
    Protected Const cstrUpdateNamePrompt As String = "Enter a new name for the {0}:"
    Protected Const cstrNarrativePrompt As String = "Enter the notes for the {0}:"

    Public Shared Function Display(ByVal ItemCollection As IVCollectionBase, ByVal EditMode As EditModeEnum, Optional ByVal ParentForm As Form = Nothing) As DialogResult

        Dim Dialog As New ItemWithNotesDialog(ItemCollection, EditMode)
        Return BriroZo.Utils.UI.Forms.Display(Dialog, ParentForm)

    End Function

    Private Sub New(ByVal ItemCollection As IVCollectionBase, ByVal EditMode As EditModeEnum)
        MyBase.New(ItemCollection, EditMode)

        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call ebNotes.CreateControl()
        ' For a type name of "Project" in new-item mode, the group caption reads "Enter a name for
        ' the new project:", and otherwise "Enter a new name for the project:".
        Dim bAdding As Boolean = (EditMode = EditModeEnum.NewItem)
        Dim strType As String = Items.IVTypeName(NameTypeEnum.Name).ToLower
        grpName.Text = String.Format(IIf(bAdding, cstrAddNewNamePrompt, cstrUpdateNamePrompt), strType)
        grpNarrative.Text = String.Format(cstrNarrativePrompt, strType)
        ' This must run after InitializeComponent, which sets MaxLength to 128. The name column's
        ' own limit then replaces that value; a column with no limit (-1) keeps 128.
        Dim iMaxLength As Integer = Me.ActiveItem.Table.Columns(NameField).MaxLength
        If iMaxLength >= 0 Then tbName.MaxLength = iMaxLength

    End Sub

    Private Sub tbName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbName.TextChanged, ebNotes.TextChanged
        ' Name and notes share this handler, so an edit to either marks the dialog dirty unless
        ' LoadFromData has tracking switched off.
        DirtyStateManager.IsDirty = True
    End Sub

    Public Property ItemName() As String
        Get
            ' Trimming here means a name of only spaces reaches ValidateForm as empty and is
            ' rejected.
            Return tbName.Text.Trim
        End Get
        Set(ByVal value As String)
            tbName.Text = value.Trim
        End Set
    End Property

    Public Property ItemNotes() As String
        Get
            Return ebNotes.RichText
        End Get
        Set(ByVal value As String)
            ebNotes.RichText = value
        End Set
    End Property

#Region "Save/Load Functions"

    Private ReadOnly NameField As String = "Name"
    Private ReadOnly NotesField As String = "Notes"

    Protected Overrides Sub LoadFromData()

        ' Tracking is off while the fields are filled so that the TextChanged handler does not
        ' count loading as an edit.
        DirtyStateManager.Enabled = False
        ' Appending String.Empty turns a Nothing field value into an empty string before CStr.
        ItemName = CStr(ActiveItem(NameField) & String.Empty)
        ebNotes.RichText = CStr(ActiveItem(NotesField) & String.Empty)

        DirtyStateManager.Enabled = True
    End Sub

    Protected Overrides Sub SaveToData()

        ActiveItem(NameField) = ItemName
        ActiveItem(NotesField) = ItemNotes
    End Sub

    Protected Overrides Function ValidateForm() As String

        If (ItemName.Length = 0) Then
            Return "Name cannot be blank"
        End If

        ' Nothing means the form passed validation, and any returned string is the error message.
        Return Nothing
    End Function

#End Region

End Class
End Namespace
