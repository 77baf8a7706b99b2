' Builds a standard edit context menu whose items all raise one shared click handler, and merges
' one tool strip into another. Handlers tell the clicked item apart by its Name, compared against
' the public constants, so those constants and the names set here must stay in step.
Option Compare Text
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic

Namespace Utils.UI
    Public NotInheritable Class Menus

        Public Const ToolStripItemName_SelectAll As String = "toolSelectAll"
        Public Const ToolStripItemName_Cut As String = "toolCut"
        Public Const ToolStripItemName_Copy As String = "toolCopy"
        Public Const ToolStripItemName_Paste As String = "toolPaste"
        Public Const ToolStripItemName_Delete As String = "toolDelete"
        Public Const ToolStripItemName_CheckSpelling As String = "toolSpelling"

        Private Sub New()

        End Sub

        Public Overloads Shared Function GetDefaultEditContextMenuStrip() As ContextMenuStrip
            ' Without a handler the items do nothing when clicked; a caller can attach handlers
            ' later, finding items by Name.
            Return GetDefaultEditContextMenuStrip(Nothing)
        End Function

        Public Overloads Shared Function GetDefaultEditContextMenuStrip(ByVal OnClick As EventHandler) As ContextMenuStrip

            ' Builds a new strip on each call, so each control can own its own menu.
            Dim M As New ContextMenuStrip
            With M.Items
                ' Add returns the created item, so its Name is set in the same statement; Select
                ' All has no image.
                .Add("Select All", Nothing, OnClick).Name = ToolStripItemName_SelectAll
                ' Adding the text "-" creates a separator.
                .Add("-").Name = "toolEditSeparator"
                .Add("Cut", My.Resources.Edit_Cut, OnClick).Name = ToolStripItemName_Cut
                .Add("Copy", My.Resources.Edit_Copy, OnClick).Name = ToolStripItemName_Copy
                .Add("Paste", My.Resources.Edit_Paste, OnClick).Name = ToolStripItemName_Paste
                .Add("Delete", My.Resources.Edit_Delete, OnClick).Name = ToolStripItemName_Delete
                .Add("-").Name = "toolSpellSeparator"
                .Add("Check Spelling", My.Resources.CheckSpellingHS, OnClick).Name = ToolStripItemName_CheckSpelling
            End With

            Return M

        End Function

        ''' <summary>
        ''' Does nothing when either strip is missing or both are the same strip. With AddSeperator,
        ''' a separator is appended to Target first, so Source's merged items follow it.
        ''' </summary>
        Public Shared Sub MergeToolStrips(ByVal Source As ToolStrip, ByVal Target As ToolStrip, ByVal AddSeperator As Boolean)
            If Target Is Nothing OrElse Source Is Nothing Then
                Exit Sub
            End If
            If Target.Equals(Source) Then
                Exit Sub
            End If
            If AddSeperator Then
                Target.Items.Add(New ToolStripSeparator)
            End If
            ToolStripManager.Merge(Source, Target)

        End Sub

    End Class
End Namespace
