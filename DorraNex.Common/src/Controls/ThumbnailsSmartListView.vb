' Extends the base list setup with two columns added after the base view clears them: a thumbnail
' column and a caption column that wraps long text over several lines.
Option Compare Text

Imports DorraNex.Common.Controls.Columns

Namespace Controls
Public Class ThumbnailsSmartListView : Inherits SmartListView

    Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
        MyBase.InitSmartList(SmartList)

        Dim colThumb As New ThumbnailColumn("CompositeThumbnailData", "Picture")
        Dim colText As New TextColumn("Caption", Nothing)

        colText.WrapMode = DataGridViewTriState.True

        ' Build the columns
        With SmartList.DataGridView.Columns
            .Add(colThumb)
            .Add(colText)
        End With

    End Sub

End Class
End Namespace
