''' <summary>
''' Implement this interface for objects that aren't serializable by themselves.
''' This interface is used by XMLPersistedObjectBase, generally through a wrapper 
''' class that implements the interface.
''' </summary>
''' <remarks></remarks>
Public Interface IProxySerializer

    ''' <summary>
    ''' Set and Get to retrieve the value of the XMLPersistedObjectBase object
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property Value() As Object

End Interface
