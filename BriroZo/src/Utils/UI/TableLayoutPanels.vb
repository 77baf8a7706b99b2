' Gives every row, or every column, of a TableLayoutPanel an equal percentage share.
Option Compare Text
Option Strict On
Option Explicit On

Namespace Utils.UI
    Public NotInheritable Class TableLayoutPanels

        Private Sub New()

        End Sub

        Public Shared Sub MakeRowsEqual(ByVal C As TableLayoutPanel)

            ' Each style gets 100 divided by the count, so 3 rows get 33.33 percent each.
            ' RowStyles must hold at least RowCount entries, and a count of zero changes nothing.
            For i As Integer = 0 To C.RowCount - 1
                With C.RowStyles(i)
                    .SizeType = SizeType.Percent
                    .Height = CSng(100 / C.RowCount)
                End With
            Next

        End Sub

        Public Shared Sub MakeColsEqual(ByVal C As TableLayoutPanel)

            For i As Integer = 0 To C.ColumnCount - 1
                With C.ColumnStyles(i)
                    .SizeType = SizeType.Percent
                    ' Works as for rows: 4 columns get 25 percent each.
                    .Width = CSng(100 / C.ColumnCount)
                End With
            Next

        End Sub

    End Class
End Namespace
