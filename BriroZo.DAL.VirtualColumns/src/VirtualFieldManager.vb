' Keeps a set of named, typed values inside an XML document whose root is an xml element holding
' one field element per value. Each field carries a lowercased name attribute, a type attribute
' with the full type name, and the value serialized as inner XML. Setting a value first swaps in a
' proxy serializer where one is registered, and reading unwraps that proxy again. Reading resolves
' the stored type name back to a type and deserializes the fragment, returning a caller-supplied
' default when no field of that name exists.
Option Compare Text

#Region " Imports "

Imports System.Data
Imports System.Text
Imports System.Xml

Imports BriroZo.Persistence

#End Region 'Imports

Public Class VirtualFieldManager
    Inherits XmlDocument

#Region " Constants "

    Private Const SearchStringTemplate As String = "(/xml/field[@{0}=""{1}""])"

#End Region 'Constants

#Region " Constructors "

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="XML">Initial XML data</param>
    Public Sub New(ByVal XML As String)

        ' Input that LoadXml rejects, such as Nothing or malformed text, leaves the document with
        ' just an empty xml root instead of failing.
        Try
            Me.XML = XML
        Catch ex As Exception
            AddRootNode()
        End Try

    End Sub

    Public Sub New()
        AddRootNode()
    End Sub

    ''' <summary>
    ''' If there is no root node add one.
    ''' </summary>
    Private Sub AddRootNode()
        Me.AppendChild(Me.CreateElement("xml"))
    End Sub

#End Region 'Constructors

#Region " Methods "

    Public Sub ClearAllFields()
        DocumentElement.InnerXml = String.Empty
    End Sub

#End Region 'Methods

#Region " Properties "

    Public Property XML() As String
        Get
            '<xml><field name="name" type="type">value</field>...</xml>
            Dim sb As New StringBuilder
            Dim xw As XmlWriter

            '// Build Settings.
            Dim xws As New XmlWriterSettings
            With xws
                .Indent = True
                ' Four spaces per indent level in the serialized output.
                .IndentChars = StrDup(4, " "c)
            End With

            xw = XmlWriter.Create(sb, xws)
            With xw
                Me.WriteTo(xw)
                .Flush()
                .Close()
            End With

            Return sb.ToString

        End Get

        Set(ByVal Value As String)

            ' With no resolver, loading does not fetch external DTDs or entities referenced by the
            ' text.
            Me.XmlResolver = Nothing
            Me.LoadXml(Value)

        End Set

    End Property

    Default Public Overloads Property Field(ByVal Column As System.Data.DataColumn) As Object

        Get

            ' A missing field yields the column's own DefaultValue.
            Return Me.Field(Column.ColumnName, Column.DefaultValue)

        End Get

        Set(ByVal Value As Object)

            Me.Field(Column.ColumnName) = Value

        End Set

    End Property

    Default Public Overloads ReadOnly Property Field(ByVal Column As System.Data.DataColumn, ByVal DefaultValue As Object) As Object

        Get

            Return Me.Field(Column.ColumnName, DefaultValue)

        End Get

    End Property

    Default Public Overloads ReadOnly Property Field(ByVal FieldName As String, ByVal DefaultValue As Object) As Object

        Get

            ' ********************************************************************************
            '/xml/field[@name="column1"]
            Dim SearchString As String = String.Format(SearchStringTemplate, "name", FieldName.ToLower)


            Dim e As XmlElement = SelectSingleNode(SearchString)
            If e Is Nothing Then Return DefaultValue

            ' The type name here is the FullName written by the setter, so it names the proxy type
            ' when the value was wrapped.
            Dim t As String = e.Attributes("type").Value
            Dim FieldType As Type = TypeResolver.GetTypeFromName(t)

            'Deserialize the object
            Dim oResult As Object = Persistence.Globals.GetObjectFromXMLFragment(e.InnerXml, FieldType)

            ' Proxy objects are unwrapped so callers get back the original value, mirroring the
            ' wrapping done on set.
            Dim p As IProxySerializer = TryCast(oResult, IProxySerializer)
            Return If(p Is Nothing, oResult, p.Value)

        End Get

    End Property

    Default Public Overloads Property Field(ByVal Fieldname As String) As Object

        Get

            ' Absent fields read as DBNull, matching how DataRow represents an empty column.
            Return Me.Field(Fieldname, DBNull.Value)

        End Get

        Set(ByVal value As Object)

            If value IsNot Nothing AndAlso ProxySerializers.HasProxySerializer(value.GetType) Then _
                value = ProxySerializers.GetProxySerializer(value)

            ' ********************************************************************************
            '/xml/field[@name="column1"]
            Dim SearchString As String = String.Format(SearchStringTemplate, "name", Fieldname.ToLower)

            Dim e As XmlElement = SelectSingleNode(SearchString)

            ' Nothing, DBNull and blank or whitespace-only strings all remove the field rather
            ' than store it, so a later read returns the default.
            If value Is Nothing OrElse value Is DBNull.Value OrElse (TypeOf value Is String AndAlso value.Trim.Length <= 0) Then
                If e IsNot Nothing Then
                    DocumentElement.RemoveChild(e)
                End If

            Else
                ' The type attribute is written on every set, so it always names the type of the
                ' content.
                If e Is Nothing Then
                    e = CreateElement("field")
                    e.SetAttribute("name", Fieldname.ToLower)
                    DocumentElement.AppendChild(e)
                End If
                e.SetAttribute("type", value.GetType.FullName)

                'Serialize the object
                e.InnerXml = Persistence.Globals.GetXmlFragmentFromObject(value)

            End If

        End Set

    End Property

#End Region 'Properties

End Class
