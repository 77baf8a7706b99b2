' Keeps one shared table that maps a type to the object that writes and reads its XML fragment,
' and fills it with color and font handlers when the class is first used. Callers register a
' handler with AddFragmentSerializer, test for one with HasFragmentSerializer and fetch it with
' GetFragmentSerializer, which throws KeyNotFoundException for a type that was never registered.
' Each nested handler writes one element carrying attributes. It reads the element back by moving
' the reader forward to the next element with that tag name.
Option Compare Text

Imports System.Xml
Imports System.Globalization
Imports BriroZo.Persistence.Interfaces

'Purpose: Service class for serializing common framework or user data types
Public NotInheritable Class XMLFragmentSerializers
  ''' <summary>
  ''' Shared by all callers and keyed by exact Type, so a derived type needs its own entry to be
  ''' found.
  ''' </summary>
  Private Shared Storage As Dictionary(Of Type, IXMLFragmentSerializer)

  Shared Sub New()
    Storage = New Dictionary(Of System.Type, IXMLFragmentSerializer)
      'Internalize the namespace imported types
    AddFragmentSerializer(GetType(Color), New ColorSerializer)
    AddFragmentSerializer(GetType(Font), New FontSerializer)
  End Sub

  Private Sub New()
  End Sub

  ''' <summary>
  ''' Assigning by key replaces any handler already registered for the same type instead of throwing
  ''' as Dictionary.Add would.
  ''' </summary>
  Public Shared Sub AddFragmentSerializer(ByVal T As Type, ByVal S As IXMLFragmentSerializer)
    'Add the type to the storage
    Storage(T) = S
  End Sub

  Public Shared Function HasFragmentSerializer(ByVal T As Type) As Boolean
    'Determine if the fragmentSerializer is present
    Return Storage.ContainsKey(T)
  End Function

  Public Shared Function GetFragmentSerializer(ByVal T As Type) As IXMLFragmentSerializer
    Return Storage.Item(T)
  End Function

  Public NotInheritable Class ColorSerializer
    Implements IXMLFragmentSerializer

    Public Const TagName As String = "color"
    Private Const c_NameAttribute As String = "name"
    Private Const c_AlphaAttribute As String = "alpha"
    Private Const c_RedAttribute As String = "red"
    Private Const c_GreenAttribute As String = "green"
    Private Const c_BlueAttribute As String = "blue"

    Public Sub Serialize(ByVal writer As XmlWriter, ByVal Item As Object) Implements Interfaces.IXMLFragmentSerializer.Serialize
      'Serialize the color using known attributes
      Dim C As Color = DirectCast(Item, Color)

      writer.WriteStartElement(TagName)
      ' A named color keeps only its name, and any other color is stored as four decimal bytes, so
      ' an ARGB of 255,10,20,30 becomes alpha="255" red="10" green="20" blue="30".
      If Item.IsNamedColor Then
        writer.WriteAttributeString(c_NameAttribute, C.Name)
      Else
        writer.WriteAttributeString(c_AlphaAttribute, CStr(C.A))
        writer.WriteAttributeString(c_RedAttribute, CStr(C.R))
        writer.WriteAttributeString(c_GreenAttribute, CStr(C.G))
        writer.WriteAttributeString(c_BlueAttribute, CStr(C.B))
      End If
      writer.WriteEndElement()
    End Sub

    Public Function Deserialize(ByVal reader As XmlReader) As Object Implements Interfaces.IXMLFragmentSerializer.Deserialize
      'Read color Information
      With reader
        Dim S As String

        ' Skips ahead to the next color element wherever the reader stands, and a missing name
        ' attribute yields Nothing, which selects the numeric branch.
        .ReadToFollowing(TagName)
        S = .Item(c_NameAttribute)
        If S IsNot Nothing Then
          Return Color.FromName(S)
        Else
          Return Color.FromArgb(CInt(.Item(c_AlphaAttribute)), _
                                CInt(.Item(c_RedAttribute)), _
                                CInt(.Item(c_GreenAttribute)), _
                                CInt(.Item(c_BlueAttribute)))
        End If
      End With
    End Function
  End Class


  Public NotInheritable Class FontSerializer
    Implements IXMLFragmentSerializer

    Public Const TagName As String = "font"
    Private Const c_NameAttribute As String = "name"
    Private Const c_StyleAttribute As String = "style"
    Private Const c_SizeAttribute As String = "size"
    Private Const c_UnitsAttribute As String = "units"

    Public Sub Serialize(ByVal writer As XmlWriter, ByVal Item As Object) Implements Interfaces.IXMLFragmentSerializer.Serialize
      'Serialize the font using known attributes
      Dim F As Font = DirectCast(Item, Font)

      writer.WriteStartElement(TagName)
      writer.WriteAttributeString(c_NameAttribute, F.Name)
      ' Combined styles are written as a comma-separated list such as "Bold, Italic", which
      ' Enum.Parse reads back.
      writer.WriteAttributeString(c_StyleAttribute, F.Style.ToString)
      ' The size is written with the invariant culture, so a size of 8.25 is always "8.25";
      ' sizes written earlier in the current culture are still read back.
      writer.WriteAttributeString(c_SizeAttribute, F.Size.ToString(CultureInfo.InvariantCulture))
      writer.WriteAttributeString(c_UnitsAttribute, F.Unit.ToString)
      writer.WriteEndElement()
      F = Nothing
    End Sub

    Public Function Deserialize(ByVal reader As XmlReader) As Object Implements Interfaces.IXMLFragmentSerializer.Deserialize
      With reader
        Dim Name As String
        Dim Style As FontStyle
        Dim Size As Single
        Dim Units As GraphicsUnit

        .ReadToFollowing(TagName)
        Name = .Item(c_NameAttribute)
        Style = CType(System.Enum.Parse(GetType(FontStyle), .Item(c_StyleAttribute), True), FontStyle)
        ' NumberStyles.Float allows no group separator, so a size of "8,25" fails here and falls
        ' to CSng, which parses it as 8.25 when the current culture uses a decimal comma.
        If Not Single.TryParse(.Item(c_SizeAttribute), NumberStyles.Float, CultureInfo.InvariantCulture, Size) Then
          Size = CSng(.Item(c_SizeAttribute))
        End If
        ' Unit names such as "Point" are matched ignoring case, the same way the style is parsed.
        Units = CType(System.Enum.Parse(GetType(GraphicsUnit), .Item(c_UnitsAttribute), True), GraphicsUnit)
        Return New Font(Name, Size, Style, Units)

      End With
    End Function
  End Class

End Class
