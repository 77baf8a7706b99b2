' Lets the user move print items between an available tree and a selected list, both bound to one
' shared PrintItemsDataTable. Each button flips the Selected flag on table rows, and UpdateUI then
' recomputes which buttons are enabled from the current selections and the table's SelectionState.
' PrintItems must be assigned before any button or selection event fires, because UpdateUI reads
' it.
Imports DorraNex.Common.Printing.DAL

Namespace Controls
Public Class PrintItemsManager

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private _PrintItems As PrintItemsDataTable
    <System.ComponentModel.Browsable(False)> _
        <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    Public Property PrintItems() As PrintItemsDataTable
        Get
            Return _PrintItems
        End Get
        Set(ByVal value As PrintItemsDataTable)
            _PrintItems = value

            ' Both child controls get the same table instance, so a row's Selected change made
            ' here is seen by both views.
            AvailablePrintItemsTree.PrintItems = _PrintItems
            SelectedPrintItemsList.PrintItems = _PrintItems

            UpdateUI()
        End Set
    End Property

    Private Sub ButtonHandler(ByVal sender As Object, ByVal e As EventArgs) _
      Handles btnAdd.Click, btnAddAll.Click, btnRemove.Click, btnRemoveAll.Click

        Dim CurrentItem As PrintItemsRow

        Select Case True
            Case sender Is btnAdd
                CurrentItem = AvailablePrintItemsTree.SelectedItem
                CurrentItem.Selected = True
                ' The moved row is made current in the list, so it stays highlighted after the
                ' move; the btnRemove branch below does the same in the tree.
                SelectedPrintItemsList.SelectedItem = CurrentItem

            Case sender Is btnRemove
                CurrentItem = SelectedPrintItemsList.SelectedItem
                CurrentItem.Selected = False
                AvailablePrintItemsTree.SelectedItem = CurrentItem

            Case sender Is btnAddAll
                For Each CurrentItem In PrintItems.Rows
                    ' Rows whose CanSelect is false keep their current Selected value during Add
                    ' All and Remove All.
                    If CurrentItem.CanSelect Then CurrentItem.Selected = True
                Next

            Case sender Is btnRemoveAll
                For Each CurrentItem In PrintItems.Rows
                    If CurrentItem.CanSelect Then CurrentItem.Selected = False
                Next

        End Select

        UpdateUI()

    End Sub

    Private Sub SelectedItemChangedHandler(ByVal sender As Object, ByVal e As PrintItemEventArgs) _
                    Handles AvailablePrintItemsTree.SelectedPrintItemChanged, _
                            SelectedPrintItemsList.SelectedPrintItemChanged

        UpdateUI()

    End Sub

    Private Sub UpdateUI()

        ' The If result 1 or 0 converts to True or False for Enabled.
        btnAdd.Enabled = If(Not AvailablePrintItemsTree.SelectedItem Is Nothing AndAlso _
                            AvailablePrintItemsTree.SelectedItem.CanSelect AndAlso _
                            Not AvailablePrintItemsTree.SelectedItem.Selected, 1, 0)

        btnAddAll.Enabled = PrintItems.SelectionState <> PrintItemsDataTable.SelectionStateEnum.AllSelected
        btnRemove.Enabled = Not SelectedPrintItemsList.SelectedItem Is Nothing
        btnRemoveAll.Enabled = PrintItems.SelectionState <> PrintItemsDataTable.SelectionStateEnum.NoneSelected

    End Sub

End Class
End Namespace
