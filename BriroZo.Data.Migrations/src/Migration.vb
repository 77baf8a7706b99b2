' Parses an XML manifest of segment elements and chains them from the source version to the
' target. Each segment's target becomes the key for the next lookup, giving an ordered, read-only
' list of steps. The parsed connection settings are kept alongside the steps.
Imports System.Xml
Imports System.Data.SqlClient

Public Class Migration
    Private ReadOnly Manifest As New XmlDocument
    Public ReadOnly ConnectionStringBuilder As SqlConnectionStringBuilder
    Public ReadOnly MigrationSteps As Collections.ObjectModel.ReadOnlyCollection(Of MigrationInfo)

    Public Sub New(ByVal ConnectionString As String, ByVal Source As Version, ByVal Target As Version, ByVal Config As String)
        Manifest.LoadXml(Config)

        ConnectionStringBuilder = New SqlConnectionStringBuilder(ConnectionString)
        MigrationSteps = BuildMigrationPath(Source, Target, Manifest).AsReadOnly
    End Sub

    Private Function BuildMigrationPath(ByVal Source As Version, ByVal Target As Version, ByVal Manifest As XmlDocument) As Generic.List(Of MigrationInfo)
        Static FindMigrationBySource As String = "//segment[@source='{0}']"

        Dim ReturnValue As New Generic.List(Of MigrationInfo)
        Dim NextSource As Version = Source
        Dim NextSegment As XmlNode

        ' The body runs before the test, so even when Source is already at or past Target, one
        ' segment is looked up and added.
        Do
            ' Version.ToString fills the XPath, so the source attribute must match the text
            ' exactly: version 1.0 won't find source='1.0.0'.
            Dim Selector As String = String.Format(FindMigrationBySource, NextSource)
            NextSegment = Manifest.SelectSingleNode(Selector)
            If NextSegment Is Nothing Then
                Throw New ApplicationException("Unable to parse migration steps")
            End If

            Dim NewMigration As New MigrationInfo(NextSegment)
            ReturnValue.Add(NewMigration)
            ' Stepping stops once a segment's target reaches or passes Target. For example,
            ' 1.0→1.1 then 1.1→2.0 with Target 1.5 yields both steps.
            NextSource = NewMigration.Target

        Loop While NextSource < Target

        Return ReturnValue
    End Function

End Class
