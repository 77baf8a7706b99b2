' Shows items with a state column followed by a name column. A click or double-click on the state
' column toggles the Completed flag in the row's state value and saves the row straight away.
Imports DorraNex.Common.Controls.Columns

Namespace Controls

    Public Class ItemStateSmartListView
        Inherits SmartListView

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)

            Dim itemStateColumn As New ItemStateColumn()
            Dim nameColumn As New TextColumn("Name", Nothing)
            With SmartList.DataGridView.Columns
                .Add(itemStateColumn)
                .Add(nameColumn)
            End With
        End Sub

        Protected Overrides Sub OnCellClicked(ByVal e As SmartListView.ExtendedCellEventArgs)
            ToggleCell(e)
        End Sub

        Protected Overrides Sub OnCellDoubleClicked(ByVal e As SmartListView.ExtendedCellEventArgs)
            ToggleCell(e)
        End Sub

        Private Sub ToggleCell(ByVal e As SmartListView.ExtendedCellEventArgs)
            If TypeOf (e.Column) Is ItemStateColumn Then
                Dim columnProperty As String = DirectCast(e.Column, ItemStateColumn).DataPropertyName
                ' Xor flips only the Completed bits and leaves any other bits of the stored value
                ' untouched, so toggling twice restores the original value. Clicks on the name
                ' column save nothing.
                e.DataRow(columnProperty) = e.DataRow(columnProperty) Xor Enums.ItemState.Completed
                DAL.Collections.IVCollectionBase.SaveItem(e.DataRow)
            End If
        End Sub

    End Class
End Namespace
