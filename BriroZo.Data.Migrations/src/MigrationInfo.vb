' Describes one upgrade segment: its source and target versions and its script name. The script
' body is fetched through the shared GetScript delegate as soon as the segment is constructed.
Imports System.Xml

Public Class MigrationInfo
    Private p_Migration As Migration
    Public ReadOnly Source As Version
    Public ReadOnly Target As Version
    Public ReadOnly ScriptName As String
    Public ReadOnly ScriptBody As String

    Public Sub New(ByVal Source As Version, ByVal Target As Version, ByVal Script As String)
        Me.Source = Source
        Me.Target = Target
        ScriptName = Script
        ScriptBody = GetScript(ScriptName)
    End Sub

    Public Sub New(ByVal Source As String, ByVal Target As String, ByVal Script As String)
        Me.New(New Version(Source), New Version(Target), Script)
    End Sub

    Public Sub New(ByVal Node As XmlNode)
        ' If a source, target or script attribute is absent, the lookup returns Nothing and
        ' reading Value throws.
        Me.New(Node.Attributes("source").Value, Node.Attributes("target").Value, Node.Attributes("script").Value)
    End Sub
End Class
