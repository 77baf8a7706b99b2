Option Compare Text

Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text

Public Module Globals


#Region "Public helper methods"

  Public Function GetObjectFromXMLFragment(ByVal XML As String, ByVal ObjectType As Type) As Object

    Const cRootName As String = "root"

    'Create a StringReader with a root element ALWAYS being forced into the XML stream.
    'This is done to allow the XmlReader to properly understand other serialized object
    'XML in the fragment.
    Dim sr As StringReader = New StringReader("<" & cRootName & ">" & XML & "</" & cRootName & ">")

    Dim xr As XmlReader = XmlReader.Create(sr)
    With xr

      ' With the forced root, the fragment 42 is read as <root>42</root>, and the reader stops
      ' on that root element.
      .ReadToFollowing(cRootName)

      Select Case True
        ' DBNull is checked before any serializer, so it never reaches the fragment serializers.
        Case ObjectType Is DBNull.Value.GetType()
          Return DBNull.Value

        Case XMLFragmentSerializers.HasFragmentSerializer(ObjectType)
          GetObjectFromXMLFragment = XMLFragmentSerializers.GetFragmentSerializer(ObjectType).Deserialize(xr)

        Case ObjectType Is GetType(String)
          'There seems to be a problem in .Net 2.0 where using ReadElementContentAs
          'to read a string does not preserve the carriage returns/linefeeds 
          'we try to add.  Since this is handled elsewhere, we'll just bail out
          'of here by using ReadElementContentAsString and handle it in the helper.
          GetObjectFromXMLFragment = .ReadElementContentAsString().Replace(vbLf, vbCrLf)

        Case ObjectType.IsValueType
          GetObjectFromXMLFragment = .ReadElementContentAs(ObjectType, Nothing)

        ' Objects are read through a subtree reader so the serializer sees only the first child
        ' element of the root.
        Case Else
          'Move forward to the first start tag.
          Do
            .Read()
          Loop Until .IsStartElement()

          Dim XS As XmlSerializer = XFactory.CreateSerializer(ObjectType)
          GetObjectFromXMLFragment = XS.Deserialize(.ReadSubtree)

      End Select

      .Close()
    End With

    With sr
      .Close()
      .Dispose()
    End With

  End Function

  ''' <summary>
  ''' O must not be Nothing, because its runtime type picks the format.
  ''' </summary>
  Public Function GetXmlFragmentFromObject(ByVal O As Object) As String

    Dim T As Type = O.GetType()

    Dim SB As New StringBuilder()

    Dim XWS As New XmlWriterSettings()
    With XWS
      .Indent = True
      .IndentChars = Space(4)
      .OmitXmlDeclaration = True
      ' Auto conformance lets a bare value be written without a root element, which matches the
      ' root wrapping done on read.
      .ConformanceLevel = ConformanceLevel.Auto
    End With

    Dim XW As XmlWriter = XmlWriter.Create(SB, XWS)

    With XW

      Select Case True

        ' Fragment serializers are checked first, so they take precedence even for value types
        ' and strings.
        Case XMLFragmentSerializers.HasFragmentSerializer(T)
          XMLFragmentSerializers.GetFragmentSerializer(T).Serialize(XW, O)

        Case T.IsValueType OrElse T Is GetType(String)
          'Always output a value as valid XML
          .WriteValue(O)

        ' The element is named with the short runtime type name, e.g. a class Settings is
        ' written as <Settings>...</Settings>.
        Case TypeOf (O) Is XMLPersistedObjectBase
          .WriteStartElement(O.GetType.Name)
          CType(O, XMLPersistedObjectBase).WriteXml(XW, ItemKindFlags.All)
          .WriteEndElement()

        Case Else
          Dim XS As XmlSerializer = XFactory.CreateSerializer(O.GetType)
          XS.Serialize(XW, O)

      End Select

      Try
        ' Flush pushes buffered output into SB before it is read.
        .Flush()
        Return SB.ToString()
      Finally
        .Close()
      End Try

    End With
  End Function

#End Region


#Region "Public delegates"

  ''' <summary>
  ''' Defined as a delegate type to define the default value for an object.
  ''' </summary>
  ''' <remarks>
  ''' Pass the address of a function matching this signature to the DefaultAttribute 
  ''' to have the object returned by the function be the default value.
  ''' </remarks>
  Public Delegate Function DefaultValueFunctionCallback() As Object

#End Region


  ''' <summary>
  ''' A single factory is shared by both the read and the write helpers.
  ''' </summary>
  Friend ReadOnly XFactory As XmlSerializerFactory = New XmlSerializerFactory

End Module
