' A control that wraps a SmartList and handles its toolbar. The New, Edit and Delete tools open
' the matching dialogs on the list's item collection, and that collection is also exposed as
' Items.
Option Compare Text

Namespace Controls
Public Class GeneralCommentsList

    ''' <summary>
    ''' e.Handled is set first and is set back to False only for unknown tools, so their clicks stay
    ''' unhandled. Each dialog gets the whole Items collection and the parent form as its owner.
    ''' </summary>
    Private Sub slComments_ToolClicked(ByRef sender As Object, _
    ByRef e As SmartList.ToolClickedEventArgs) _
    Handles slComments.ToolClicked
        e.Handled = True
        Select Case e.Tool.Name
            ' Invoke NEW dialog
            Case "toolNew"
                Forms.GeneralCommentEditDialog.Display(Me.slComments.Items, _
                    BriroZo.Enums.EditModeEnum.Create, Me.ParentForm)
                ' Invoke EDIT dialog
            Case "toolEdit"
                Forms.GeneralCommentEditDialog.Display(Me.slComments.Items, _
                    BriroZo.Enums.EditModeEnum.Edit, Me.ParentForm)
                ' prompt before DELETE
            Case "toolDelete"
                Forms.ConfirmDeleteDialog.Prompt(Me.slComments.Items, _
                    "Summary", Me.ParentForm)
            Case Else
                e.Handled = False
        End Select
    End Sub

    ''' <summary>
    ''' Hidden from the designer and from serialization, so the collection can only be assigned at
    ''' run time; it reads and writes slComments directly.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Items() As DAL.Collections.IVCollectionBase
        Get
            Return Me.slComments.Items
        End Get
        Set(ByVal Value As DAL.Collections.IVCollectionBase)
            Me.slComments.Items = Value
        End Set
    End Property

End Class
End Namespace
