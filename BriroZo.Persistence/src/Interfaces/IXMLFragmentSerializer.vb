Imports System.Xml

Namespace Interfaces

''' <summary>
''' Implement this interface for objects that require the serializers to take control of their
''' XML. Objects that implement this interface look to the outside world much like values (such as
''' integers and strings) whose XML fragments can be written and read directly.
''' </summary>
Public Interface IXMLFragmentSerializer

    ''' <summary>
    ''' Write the serialized XML to the specified writer object.
    ''' </summary>
    ''' <param name="writer"></param>
    ''' <param name="Item"></param>
    Sub Serialize(ByVal writer As XmlWriter, ByVal Item As Object)

    ''' <summary>
    ''' Recreate the specified object from the serialized XML from the specified reader object.
    ''' </summary>
    ''' <param name="reader"></param>
    ''' <returns></returns>
    Function Deserialize(ByVal reader As XmlReader) As Object

End Interface

End Namespace
