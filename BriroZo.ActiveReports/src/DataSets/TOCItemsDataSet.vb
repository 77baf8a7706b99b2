' Extends the table-of-contents table with a shortcut that adds a named bookmark row for a page.
Option Strict On
Option Explicit On 

Namespace DataSets

Partial Public Class TOCItemsDataSet

    Partial Class TOCItemsDataTable
        Public Sub AddTOCBookmark(ByVal PageNumber As Integer, ByVal Name As String)
            ' The name fills two columns, and both non-page numeric arguments are always zero.
            Me.AddTOCItemsRow(PageNumber, 0, Name, 0, Name)
        End Sub
    End Class

End Class
End Namespace
