' Adds three text columns bound to Name, JobTitle and Company, left to right, after the base
' SmartListView setup has run. No click handlers are overridden, so cell clicks keep the base
' behaviour.
Imports DorraNex.Common.Controls.Columns

Namespace Controls

    Public Class ContactsSmartListView
        Inherits SmartListView

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Sub InitSmartList(ByVal SmartList As SmartList)
            MyBase.InitSmartList(SmartList)

            Dim nameCol As New TextColumn("Name", Nothing)
            Dim jobTitleCol As New TextColumn("JobTitle", Nothing)
            Dim companyCol As New TextColumn("Company", Nothing)

            With SmartList.DataGridView
                .Columns.Add(nameCol)
                .Columns.Add(jobTitleCol)
                .Columns.Add(companyCol)
            End With
        End Sub

    End Class
End Namespace
