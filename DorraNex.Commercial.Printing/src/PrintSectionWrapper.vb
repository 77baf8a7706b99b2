' Wraps a print-section row so that list controls show its display name as the item text.
Imports DorraNex.Commercial.Printing.DataSets.PrintOptionsDataSet
Public Class PrintSectionWrapper
    Public ReadOnly Row As PrintSectionsRow
    Public Sub New(ByVal Row As PrintSectionsRow)
        Me.Row = Row
    End Sub
    Public Overrides Function ToString() As String
        Return Row.DisplayName
    End Function
End Class
