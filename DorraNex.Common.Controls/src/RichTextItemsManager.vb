' Lets the user pick rich-text items from a list and edit each item's name and RTF content in two
' fields, with a dirty-state manager tracking unsaved edits. Selecting an item loads it into the
' fields, and saving writes the fields back to the selected item. Leaving the item group with
' unsaved edits asks whether to save, discard or stay. LoadFrom and SaveTo switch tracking off
' while they change the fields, so their own writes don't count as user edits.
Imports DorraNex.Common.Objects
Imports BriroZo.Controls.SmartGrid
Imports BriroZo.Objects
Imports BriroZo.Controls

Public Class RichTextItemsManager

  Private WithEvents _DirtyManager As BriroZo.Components.DirtyStateManager

#Region " Constructor "

  Public Sub New()
    MyBase.New()

    ' Created before InitializeComponent because any TextChanged raised while the designer sets up
    ' the fields runs a handler that uses this manager.
    _DirtyManager = New BriroZo.Components.DirtyStateManager(Me)

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Start with no item loaded so the edit fields stay disabled until an item is selected.
    LoadFrom(Nothing)

  End Sub

#End Region

#Region " Public Properites "

  Public ReadOnly Property DirtyManager() As BriroZo.Components.DirtyStateManager
    Get
      Return _DirtyManager
    End Get
  End Property

  Public Property Items() As IVBaseItemsCollection
    Get
      Return slItems.Items
    End Get
    Set(ByVal Value As IVBaseItemsCollection)
      slItems.Items = Value
    End Set
  End Property

#End Region

#Region " Private "

#Region " Handles "

  Private Sub grpItem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grpItem.Validating

    ' Without unsaved edits, focus may leave the group freely.
    If Not DirtyManager.IsDirty Then Exit Sub

    Select Case Messages.PromptToSaveChanges()
      Case MsgBoxResult.Yes
        SaveTo(slItems.SelectedItem)
      Case MsgBoxResult.No
        'Do nothing and changes are lost
      Case MsgBoxResult.Cancel
        ' Cancelling validation keeps focus in the group, so the pending edits stay in the fields.
        e.Cancel = True
    End Select

  End Sub

  Private Sub slItems_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slItems.SelectedItemChanged
    LoadFrom(CType(e.SelectedItem, RichTextItem))
  End Sub

  Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName.TextChanged, ertbContent.TextChanged
    DirtyManager.IsDirty = True
  End Sub

  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    SaveTo(slItems.SelectedItem)
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    ' Discards edits by reloading the item's stored values.
    LoadFrom(CType(slItems.SelectedItem, RichTextItem))
  End Sub

  Private Sub _DirtyManager_DirtyChanged(ByVal sender As Object, ByVal e As BriroZo.Components.DirtyStateManager.IsDirtyChangedEventArgs) Handles _DirtyManager.IsDirtyChanged
    ' The manager raises this when its state changes, so both buttons are usable only while there
    ' are unsaved edits.
    btnSave.Enabled = e.IsDirty
    btnCancel.Enabled = e.IsDirty
  End Sub

#End Region

  ''' <summary>
  ''' Nothing clears and greys out both fields. The state always ends clean, which disables the save
  ''' and cancel buttons.
  ''' </summary>
  Private Sub LoadFrom(ByVal Item As RichTextItem)
    DirtyManager.Enabled = False
    If Item Is Nothing Then
      With tbName
        .Enabled = False
        .Clear()
        .BackColor = SystemColors.Control
      End With
      With ertbContent
        .Enabled = False
        .Text = String.Empty
        .BackColor = SystemColors.Control
      End With
    Else
      With tbName
        .Enabled = True
        .BackColor = SystemColors.Window
        .Text = Item.Name
      End With
      With ertbContent
        .Enabled = True
        .BackColor = SystemColors.Window
        .Rtf = Item.Content
      End With
    End If
    DirtyManager.Enabled = True
    DirtyManager.IsDirty = False
  End Sub

  Private Sub SaveTo(ByVal RTI As RichTextItem)
    DirtyManager.Enabled = False
    With RTI
      ' The content is written first: the rename saves the list, whose grid then reloads the
      ' selected item into the editor.
      .Content = ertbContent.Rtf
      .Name = tbName.Text.Trim
      .Save(False)
    End With
    DirtyManager.Enabled = True
    DirtyManager.IsDirty = False
  End Sub

#End Region

#Region " Private Variables "

  Private _CurrentItem As RichTextItem

#End Region

End Class
