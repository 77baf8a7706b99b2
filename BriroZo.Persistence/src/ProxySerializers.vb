' Keeps a shared map from a value type to a proxy type that stands in for it during XML
' serialization. The shared constructor registers the image proxy. Lookups match by
' IsAssignableFrom, so a subclass such as Bitmap matches the Image entry. GetProxySerializer
' builds a new proxy and hands it the object through IProxySerializer.Value. ImageSerializer keeps
' the image and its base64 text in step and writes the format's GUID as an attribute, so ReadXml
' can restore the same format.
Option Compare Text

Imports System.Drawing.Imaging
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization

Public NotInheritable Class ProxySerializers


  Private Sub New()
    'This class should NOT (I REPEAT NOT) be created!
  End Sub

  Shared Sub New()
    AddProxySerializer(GetType(Drawing.Image), GetType(ImageSerializer))
  End Sub

  Public Shared Sub AddProxySerializer(ByVal T As Type, _
                                       ByVal ProxyType As Type)
    ' Registering a type a second time replaces its proxy instead of throwing.
    ProxyDefs(T) = ProxyType
  End Sub

  Public Shared ReadOnly Property Foo() As String
    Get
      Return "FooFoo"
    End Get
  End Property

  Public Class ImageSerializer

    Implements System.Xml.Serialization.IXmlSerializable, IProxySerializer

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal ImageData As String)
      MyBase.New()
      Me.ImageData = ImageData
    End Sub

    Public Sub New(ByVal Image As Drawing.Image)
      MyBase.New()
      Me.Image = Image
    End Sub

    Public Sub New(ByVal Image As Object)
      MyBase.New()
    End Sub

    Private _Image As Drawing.Image = Nothing
    Private _ImageData As String = Nothing
    Public Format As ImageFormat = ImageFormat.Jpeg

    Private Property ImageData() As String
      Get
        Return _ImageData
      End Get
      Set(ByVal value As String)
        _ImageData = value
        If _ImageData Is Nothing Then
          _Image = Nothing
        Else
          Dim IC As New Drawing.ImageConverter
          ' The base64 text is decoded to bytes, and ImageConverter builds an Image from those
          ' bytes.
          _Image = CType(IC.ConvertFrom(Convert.FromBase64String(_ImageData)), Drawing.Image)
        End If
      End Set
    End Property


    Public Property Image() As Drawing.Image
      Get
        Return _Image
      End Get
      Set(ByVal value As Drawing.Image)
        _Image = value
        If _Image Is Nothing Then
          ' Going through the ImageData property also clears _Image, so both fields end up
          ' Nothing.
          ImageData = Nothing
        Else
          Using MS As New MemoryStream()
            ' The image is encoded in the current Format, so Format must be set before Image for a
            ' non-JPEG encoding to take effect.
            _Image.Save(MS, Format)
            ' The backing field is written directly so the image is not decoded again from the
            ' text just produced.
            _ImageData = Convert.ToBase64String(MS.ToArray())
          End Using
        End If
      End Set
    End Property

    Private Function GetSchema() As System.Xml.Schema.XmlSchema _
      Implements System.Xml.Serialization.IXmlSerializable.GetSchema
      Return Nothing
    End Function

    Private Sub ReadXml(ByVal reader As System.Xml.XmlReader) _
      Implements System.Xml.Serialization.IXmlSerializable.ReadXml
      With reader
        ' The attribute has to be read first, because ReadElementContentAsString moves the reader
        ' past the element.
        Format = New ImageFormat(New Guid(.Item("imageformat_guid")))
        ImageData = .ReadElementContentAsString()
      End With
    End Sub

    Private Sub WriteXml(ByVal writer As System.Xml.XmlWriter) _
      Implements System.Xml.Serialization.IXmlSerializable.WriteXml
      With writer
        .WriteAttributeString("imageformat_guid", Format.Guid.ToString())
        .WriteString(ImageData)
      End With
    End Sub

    Private Property Value() As Object Implements IProxySerializer.Value
      Get
        Return Me.Image
      End Get
      Set(ByVal value As Object)
        Image = CType(value, Drawing.Image)
      End Set
    End Property
  End Class

  Private Shared ProxyDefs As New Dictionary(Of Type, Type)

  Public Shared Function HasProxySerializer(ByVal T As Type) As Boolean
    For Each Entry As KeyValuePair(Of Type, Type) In ProxyDefs
      ' Any registered base type or interface that T derives from counts as a match.
      If Entry.Key.IsAssignableFrom(T) Then
        Return True
      End If
    Next
    Return False
  End Function

  Public Shared Function GetProxySerializer(ByVal O As Object) As IProxySerializer
    Dim PS As Type = Nothing
    For Each Entry As KeyValuePair(Of Type, Type) In ProxyDefs
      If Entry.Key.IsAssignableFrom(O.GetType) Then
        PS = Entry.Value
        ' The first assignable entry found during enumeration supplies the proxy type.
        Exit For
      End If
    Next
    If PS Is Nothing Then
      Throw New ArgumentException(String.Format("The type '{0}' does not have an associated proxy serializer.", O.GetType().FullName))
    Else
      ' The proxy type needs a public parameterless constructor for Activator.CreateInstance.
      Dim NewObj As IProxySerializer = CType(Activator.CreateInstance(PS), IProxySerializer)
      NewObj.Value = O
      Return NewObj
    End If
  End Function

End Class
