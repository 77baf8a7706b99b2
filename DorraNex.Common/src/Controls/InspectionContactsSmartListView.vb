' Adds one text column bound to the ContactType field after the base list setup. No click handling
' is overridden, so cell clicks get the base SmartListView behaviour.
Imports DorraNex.Common.Controls.Columns

Namespace Controls
    Public Class InspectionContactsSmartListView
        Inherits SmartListView

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)

            Dim contactTypeColumn As New TextColumn("ContactType", Nothing)
            With SmartList.DataGridView
                .Columns.Add(contactTypeColumn)
            End With
        End Sub
    End Class
End Namespace
