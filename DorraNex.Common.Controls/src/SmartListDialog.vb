''' <summary>
''' Shows a SmartList's items in a modal copy of the list, with its selection, edit and move/copy
''' settings carried over, and pushes selection changes made in the copy back to the source list.
''' </summary>
Public Class SmartListDialog
    Private _SourceSmartList As SmartList

    Public Shared Function Display(ByVal SourceSmartList As SmartList) As DialogResult
        Using dlg As New SmartListDialog(SourceSmartList)

            ' Owned by the source list's parent form; Using disposes the dialog once the modal
            ' call returns.
            Return dlg.ShowDialog(SourceSmartList.ParentForm)
        End Using
    End Function

    Private Sub New(ByVal SourceSmartList As SmartList)
        InitializeComponent()

        With slMain
            .Items = SourceSmartList.Items
            .SelectedDataRowIndex = SourceSmartList.SelectedDataRowIndex
            .AllowEdits = SourceSmartList.AllowEdits
            .AllowMoveCopy = SourceSmartList.AllowMoveCopy
            .Text = .Items.IVTypeName(DorraNex.Common.Enums.IVTypeNameFormatEnum.Plural)
        End With

        'Now lets expand
        If Not slMain.Items.ExpandedSize Is Nothing Then
            ' Applied only when the items carry an expanded size; otherwise the designer size
            ' stays.
            Me.Size = slMain.Items.ExpandedSize.Value
        End If

        _SourceSmartList = SourceSmartList
    End Sub

#Region "Event defs to keep multiple instances synched"
    Private Sub slMain_RowOrderChanging(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slMain.RowOrderChanging
        _SourceSmartList.SelectedDataRowIndex = e.SelectedDataRowIndex
    End Sub

    Private Sub slMain_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slMain.SelectedItemChanged
        ' The field is set only after the With block, so a selection event raised while those
        ' properties are set finds it Nothing and is ignored.
        If _SourceSmartList Is Nothing Then Return
        _SourceSmartList.SelectedDataRowIndex = e.SelectedDataRowIndex
    End Sub
#End Region

End Class
