' Lists narratives with a selection checkbox, a narrative summary and a narrative type column,
' using horizontal separators and alternating row shading. A click or double-click on the
' selection column goes through ToggleCell, which flips the row's boolean field, saves the row and
' then raises SelectedChanged. Clicks on the summary or type columns do nothing here. As the
' DefaultEvent, SelectedChanged is the event the designer wires when the control is
' double-clicked.
Imports DorraNex.Common.Controls.Columns

Namespace Controls

    <System.ComponentModel.DefaultEvent("SelectedChanged")> _
    Public Class NarrativesSmartListView
        Inherits SmartListView

        Public Event SelectedChanged(ByVal sender As Object, ByVal e As SmartListView.ExtendedCellEventArgs)

        Protected Sub OnSelectedChanged(ByVal e As ExtendedCellEventArgs)
            RaiseEvent SelectedChanged(Me, e)
        End Sub

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)

            Dim selectedColumn As New SelectedColumn()
            Dim narrativeColumn As New NarrativeSummaryColumn()
            Dim narrativeTypeColumn As New NarrativeTypeColumn()

            With SmartList.DataGridView
                'remove cell borders
                .CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
                .GridColor = SystemColors.Control
                .AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue

                With .Columns
                    .Add(selectedColumn)
                    .Add(narrativeColumn)
                    .Add(narrativeTypeColumn)
                End With
            End With
        End Sub

        Protected Overrides Sub OnCellClicked(ByVal e As SmartListView.ExtendedCellEventArgs)
            ToggleCell(e)
        End Sub

        Protected Overrides Sub OnCellDoubleClicked(ByVal e As SmartListView.ExtendedCellEventArgs)
            ToggleCell(e)
        End Sub

        Private Sub ToggleCell(ByVal e As SmartListView.ExtendedCellEventArgs)
            If TypeOf (e.Column) Is SelectedColumn Then
                Dim columnProperty As String = DirectCast(e.Column, SelectedColumn).DataPropertyName
                ' The SelectedColumn's DataPropertyName picks the field, so the same toggle works
                ' for whatever boolean field that column is bound to.
                e.DataRow(columnProperty) = Not e.DataRow(columnProperty)

                DAL.Collections.IVCollectionBase.SaveItem(e.DataRow)
                ' Handlers run only after SaveItem has returned, and only for clicks on the
                ' selection column.
                OnSelectedChanged(e)
            End If
        End Sub

    End Class
End Namespace
