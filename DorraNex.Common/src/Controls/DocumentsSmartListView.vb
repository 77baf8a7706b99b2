' Shows each row as a single text column bound to the Name field, added after the base list setup
' runs.
Imports DorraNex.Common.Controls.Columns

Namespace Controls
    Public Class DocumentsSmartListView
        Inherits SmartListView

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)

            SmartList.DataGridView.Columns.Add(New TextColumn("Name", Nothing))
        End Sub
    End Class
End Namespace
