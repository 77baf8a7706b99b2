' Extends the typed InspectionHistory table so that, when initialization ends, it builds a
' VirtualColumnManager from the table, its VirtualColumnsXML column and twelve listed columns.
Imports BriroZo
Imports BriroZo.DAL.VirtualColumns

Partial Public Class InspectionHistoryAccess

End Class

Partial Class InspectionHistoryAccess
    Partial Class InspectionHistoryDataTable
        Public Overrides Sub EndInit()
            MyBase.EndInit()
            ' Built only after the base EndInit returns; the VirtualColumnsXML column is passed
            ' before the twelve others.
            VirtualColumnManager = New VirtualColumnManager(Me, VirtualColumnsXMLColumn, DateOfInspectionColumn, AddressStreetColumn, AddressCityColumn, AddressStateColumn, AddressZipColumn, DistanceColumn, InspectorsColumn, TaxRateColumn, PreTaxAmountColumn, UntaxedAmountColumn, DatePaidColumn, NotesColumn)
        End Sub

        ''' <summary>
        ''' Stays Nothing until EndInit runs.
        ''' </summary>
        Private VirtualColumnManager As VirtualColumnManager

    End Class


End Class
