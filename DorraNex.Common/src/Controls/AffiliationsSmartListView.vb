' Sets up a grid with a selection checkbox column, a thumbnail column and a caption column, in
' that order. A click or double-click on the selection column flips that row's boolean field and
' saves the row right away.
Imports DorraNex.Common.Controls.Columns

Namespace Controls
    Public Class AffiliationsSmartListView
        Inherits SmartListView

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)

            Dim textColumn As New TextColumn("Caption", Nothing)
            Dim selectedColumn As SelectedColumn
            Dim thumbnailColumn As New ThumbnailColumn("ThumbnailData", Nothing)
            selectedColumn = New SelectedColumn()
            With SmartList.DataGridView
                .Columns.Add(selectedColumn)
                .Columns.Add(thumbnailColumn)
                .Columns.Add(textColumn)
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
                ' The field to flip comes from the SelectedColumn's DataPropertyName, so the
                ' toggle follows whatever field that column is bound to: True becomes False and
                ' False becomes True.
                e.DataRow(columnProperty) = Not e.DataRow(columnProperty)
                ' Each toggle is saved at once. Clicks on the thumbnail or caption columns change
                ' nothing and save nothing.
                DAL.Collections.IVCollectionBase.SaveItem(e.DataRow)
            End If
        End Sub

    End Class
End Namespace
