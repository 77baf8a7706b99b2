' A master-detail editor that pairs a SmartList of a collection's rows with a document editor
' (deMain) showing the current row. The current row is reloaded into the editor when the
' collection is assigned, when it loads, when its position changes, and after an edit or delete.
' Edits made in the editor raise the dirty flag, which shows the Save and Cancel buttons. Save
' writes the editor back into the row and persists it, while Cancel rereads the row. Leaving the
' editor with unsaved changes asks for confirmation first.
Option Compare Text

Imports DorraNex.Common.Forms

Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections


Namespace Controls
Public Class DocumentCollectionManager

#Region " Constructors "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' Linking to the editor's own dirty-state manager lets edits inside deMain reach the
        ' IsDirtyChanged handler below, which shows Save and Cancel.
        DirtyStateManager.Link(deMain.DirtyStateManager)

        ' The Items setter may run before the editor is ready, so the current row is loaded again
        ' here. With no collection, the editor is cleared with Nothing.
        If _Items Is Nothing Then
            Call UpdateEditor(Nothing)
        Else
            Call UpdateEditor(_Items.CurrentRow)
        End If
    End Sub

#End Region

#Region " Public Properties "

    Public Property Items() As Collections.IVCollectionBase
        Get
            Return _Items
        End Get
        Set(ByVal Value As Collections.IVCollectionBase)
            _Items = Value

            slMain.Items = _Items

            If _Items IsNot Nothing Then
                ' Reordering is offered only if the table has a "Sort" column, and move/copy only
                ' if it has a "Parent_ID" column.
                slMain.AllowReorder = _Items.DataTable.Columns.Contains("Sort")
                slMain.AllowMoveCopy = _Items.DataTable.Columns.Contains("Parent_ID")
                Call UpdateEditor(_Items.CurrentRow)
            Else
                Call UpdateEditor(Nothing)
            End If
        End Set
    End Property

    Public Property ListHeading() As String
        Get
            Return slMain.Text
        End Get
        Set(ByVal Value As String)
            slMain.Text = Value
        End Set
    End Property
#End Region

#Region " Private Properties "
    Private WithEvents _Items As IVCollectionBase
#End Region

#Region " Event Handlers "
    Private Sub _Items_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Items.PositionChanged
        Call UpdateEditor(_Items.CurrentRow)
    End Sub

    Private Sub slMain_ToolClicked(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ToolClickedEventArgs) Handles slMain.ToolClicked
        ' The tool is marked handled up front. Only the Else branch hands unrecognised tools back
        ' to the SmartList.
        e.Handled = True
        Select Case e.Tool.Name
            Case "toolNew"
                Call NewDocumentDialog.Prompt(_Items, Me.ParentForm)
            Case "toolEdit"
                Call SimpleItemDialog.Display(_Items, BriroZo.Enums.EditModeEnum.Edit, "Name", Me.ParentForm)
                Call UpdateEditor(_Items.CurrentRow)
            Case "toolDelete"
                ' e.SmartList.Items is the same collection as _Items, because the Items setter
                ' assigns _Items to slMain.Items.
                Call Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Name", Me.ParentForm)
                Call UpdateEditor(_Items.CurrentRow)
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub DirtyStateManager_IsDirtyChanged(ByVal Sender As Object, ByVal E As BriroZo.Components.DirtyStateManager.IsDirtyChangedEventArgs) Handles DirtyStateManager.IsDirtyChanged
        btnSave.Visible = E.IsDirty
        btnCancel.Visible = E.IsDirty
    End Sub

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnSave.Click, btnCancel.Click
        ' Select Case True runs the first branch whose condition is true, which here identifies
        ' the button that raised the click.
        Select Case True
            Case Sender Is btnSave
                ' The row is saved only when WriteTo succeeds. If it fails, IsDirty stays set and
                ' Save and Cancel remain visible.
                If deMain.WriteTo(_Items.CurrentRow) Then
                    _Items.Save(_Items.CurrentRow)
                    DirtyStateManager.IsDirty = False
                End If
            Case Sender Is btnCancel
                Call deMain.ReadFrom(_Items.CurrentRow)
                DirtyStateManager.IsDirty = False
        End Select
    End Sub

    Private Sub deMain_Validating(ByVal Sender As Object, ByVal E As System.ComponentModel.CancelEventArgs) Handles deMain.Validating
        If DirtyStateManager.IsDirty Then
            Dim Confirmation As String = "You have unsaved changes. If you continue, your changes will be lost. Continue?"
            Dim ConfirmationResult As DialogResult = MsgBox(Confirmation, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirmation Required")
            ' Answering No cancels validation, which keeps focus in the editor. Yes lets focus
            ' leave with the edits still unsaved.
            E.Cancel = (ConfirmationResult = DialogResult.No)
        End If
    End Sub

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' The row (which may be Nothing) is read with tracking off, so loading it does not count as an
    ''' edit. IsDirty is then cleared explicitly, which hides Save and Cancel even if the previous
    ''' row had pending changes.
    ''' </summary>
    Private Sub UpdateEditor(ByVal Row As System.Data.DataRow)
        With DirtyStateManager
            .Enabled = False
            deMain.ReadFrom(Row)
            .Enabled = True
            .IsDirty = False
        End With
    End Sub

#End Region

End Class
End Namespace
