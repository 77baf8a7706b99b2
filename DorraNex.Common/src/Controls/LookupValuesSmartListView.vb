' Shows lookup values as one text column bound to the Value field, added after the base
' SmartListView setup runs.
Imports DorraNex.Common.Controls.Columns

Namespace Controls
    Public Class LookupValuesSmartListView
        Inherits SmartListView

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)

            SmartList.DataGridView.Columns.Add(New TextColumn("Value", Nothing))
        End Sub
    End Class
End Namespace
