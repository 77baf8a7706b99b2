' Prompts for the name of a new document and for whether its content is kept internally as RTF or
' refers to an external file. It builds on an item-edit base in AddNew mode over the given
' collection. LoadFromData fills the controls from the active item, ValidateForm checks them, and
' SaveToData writes them back. The file picker's dirty state is linked to the dialog's, so
' choosing a file counts as a change.
Option Compare Text

Imports DorraNex.Common.Forms.BaseForms.ItemEditDialogBase
Imports DorraNex.Common.DAL.Collections.DocumentFolderCollection
Imports DorraNex.Common.DAL.Collections.IVCollectionBase
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.Enums
Imports BriroZo.Utils.UI.Forms
Imports BriroZo.Enums.EditModeEnum
Imports BriroZo.Enums.NameTypeEnum

Namespace Forms
Public Class NewDocumentDialog

#Region " Methods "

    Public Shared Function Prompt( _
          ByVal Items As IVCollectionBase, _
          ByVal ParentForm As Form _
        ) As DialogResult
        Return BriroZo.Utils.UI.Forms.Display(New NewDocumentDialog(Items), ParentForm)
    End Function

    Private Sub New(ByVal Items As IVCollectionBase)
        MyBase.New(Items, BriroZo.Enums.EditModeEnum.AddNew)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DirtyStateManager.Link(Me.efpMain.DirtyStateManager)
    End Sub

#End Region
#Region " Members "
    ''' <summary>
    ''' The {0} placeholders take the collection's type name; a type name such as Folder gives
    ''' "Enter a name for the new Folder:".
    ''' </summary>
    Protected Const c_AddNewNamePrompt As String = "Enter a name for the new {0}:"
    Protected Const c_ContentTypePrompt As String = "The content of this {0} will..."
#End Region
#Region " Overridden Functions "
    Protected Overrides Sub LoadFromData()
        ' Tracking is paused while the controls are filled, so the loaded values are not taken as
        ' user edits.
        Me.DirtyStateManager.Enabled = False
        Dim newItemTypeName As String = Me.Items.IVTypeName(BriroZo.Enums.NameTypeEnum.Name)
        Me.grpName.Text = String.Format(c_AddNewNamePrompt, newItemTypeName)
        Me.grpType.Text = String.Format(c_ContentTypePrompt, newItemTypeName)

        ' The text box limit follows the Name column's MaxLength, so a typed name always fits the
        ' column.
        Me.tbName.MaxLength = Me.ActiveItem.Table.Columns("Name").MaxLength
        Me.tbName.Text = Me.ActiveItem.Item("Name")
        ' Internal is checked only when the stored content type is RawRTF; any other type selects
        ' External.
        Me.rbInternal.Checked = ContentType.RawRTF = Me.ActiveItem.Item("ContentType_ID")
        Me.rbExternal.Checked = Not Me.rbInternal.Checked
        Me.DirtyStateManager.Enabled = True

    End Sub

    Protected Overrides Sub SaveToData()
        ' Trimming matches ValidateForm, which rejects names that are blank once trimmed.
        Me.ActiveItem.Item("Name") = Me.tbName.Text.Trim
        ' RawRTF is the default. An external file takes the type of its .PDF, .RTF or .TXT
        ' extension; another extension, such as notes.doc, is UnknownContentType, still a file.
        Me.ActiveItem.Item("ContentType_ID") = ContentType.RawRTF
        If rbExternal.Checked Then
            ' For external documents Content holds the file's absolute path; for internal ones
            ' Content is left untouched here.
            Me.ActiveItem.Item("Content") = efpMain.SelectedFile.AbsolutePath

            ' ToUpper makes the test case-insensitive, so "Report.pdf" gives ".PDF" and maps to
            ' PdfFile.
            Dim extension As String = System.IO.Path.GetExtension(efpMain.SelectedFile.AbsolutePath).ToUpper
            If extension = ".PDF" Then
                Me.ActiveItem.Item("ContentType_ID") = ContentType.PdfFile
            ElseIf extension = ".RTF" Then
                Me.ActiveItem.Item("ContentType_ID") = ContentType.RtfFile
            ElseIf extension = ".TXT" Then
                Me.ActiveItem.Item("ContentType_ID") = ContentType.TextFile
            Else
                Me.ActiveItem.Item("ContentType_ID") = ContentType.UnknownContentType
            End If
        End If
    End Sub

    Protected Overrides Function ValidateForm() As String
        ' Returns the message of the first failing rule, or Nothing when both rules pass.
        If Me.tbName.Text Is Nothing OrElse Me.tbName.Text.Trim.Length = 0 Then
            Return "Name can't be blank"
        ElseIf Me.rbExternal.Checked AndAlso Me.efpMain.SelectedFile Is Nothing Then
            Return "File Can't be blank"
        End If
        Return Nothing
    End Function

#End Region
#Region " Event Handlers "

#Region " Widget Events "

    Private Sub tbName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbName.TextChanged
        ' Any edit to the name marks the dialog dirty.
        Me.DirtyStateManager.IsDirty = True
    End Sub
    Private Sub RadioButton_CheckedChanged(ByVal Sender As System.Object, ByVal E As System.EventArgs) _
     Handles rbExternal.CheckedChanged, rbInternal.CheckedChanged
        ' Both radio buttons share this handler, so either change updates the picker, which is
        ' usable only while External is selected.
        Me.efpMain.Enabled = Me.rbExternal.Checked
    End Sub

#End Region

#End Region

End Class
End Namespace
