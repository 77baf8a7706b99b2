' Shows inspectors as one text column bound to the Name field, added after the base SmartListView
' setup has run.
Imports DorraNex.Common.Controls.Columns

Namespace Controls
    Public Class InspectorsSmartListView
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
