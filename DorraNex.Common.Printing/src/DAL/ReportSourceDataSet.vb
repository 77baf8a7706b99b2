' Loads affiliations and certifications from one stored-procedure call into their matching tables,
' then adds a self-referencing column to affiliations.
Imports System
Imports System.Data
Imports System.Data.SqlClient


Namespace DAL
Partial Class ReportSourceDataSet
    Inherits DataSet

    Private Function GenerateAdapter() As SqlDataAdapter
        Dim adp As New SqlDataAdapter
        With adp
            .SelectCommand = New SqlCommand("spReports_AffiliationsCertificationsReport")
            With .SelectCommand
                .Connection = New SqlConnection(My.Settings.MainConnectionString)
                .CommandType = CommandType.StoredProcedure
            End With
            ' Fill names result sets "Table", then "Table1", in order, and these mappings send
            ' each one to its table.
            .TableMappings.Add("Table", Me.Affiliations.TableName)
            .TableMappings.Add("Table1", Me.Certifications.TableName)
        End With

        Return adp
    End Function

    Public Sub Execute()
        ' Clearing first keeps repeated calls from mixing new rows with earlier ones.
        Me.Clear()

        ' Static keeps one adapter per instance, built on the first call.
        Static adp As SqlDataAdapter = GenerateAdapter()
        adp.Fill(Me)

        BriroZo.Utils.Data.AppendSelfReferencingColumn(Me.Affiliations)
    End Sub
End Class
End Namespace
