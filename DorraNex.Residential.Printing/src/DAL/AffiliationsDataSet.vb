Namespace DAL
    ''' <summary>
    ''' The data of the affiliations and certifications page: the selected affiliations (with their
    ''' images) and the certifications text, as the common report source data set reads them.
    ''' </summary>
    Public Class AffiliationsDataSet
        Inherits DorraNex.Common.Printing.DAL.ReportSourceDataSet

        ''' <summary>With Load set, the data is read at once.</summary>
        Public Sub New(ByVal Load As Boolean)
            MyBase.New()
            If Load Then Execute()
        End Sub
    End Class
End Namespace
