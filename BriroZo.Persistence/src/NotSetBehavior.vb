''' <summary>
''' Defines behavior for the XMLPersistedObjectBase when a property value is requested 
''' that's not set and doesn't have a default.
''' </summary>
''' <remarks></remarks>
<CLSCompliant(True)> _
Public Enum NotSetBehavior As Short
    ''' <summary>
    ''' Throw an exception
    ''' </summary>
    ''' <remarks></remarks>
    ThrowException = 0

    ''' <summary>
    ''' Return nothing ('Nothing')
    ''' </summary>
    ''' <remarks></remarks>
    ReturnNothing

    ''' <summary>
    ''' Return empty (String.Empty)
    ''' </summary>
    ''' <remarks></remarks>
    ReturnEmpty

    ''' <summary>
    ''' Return the default of the property's type (0, False, Nothing...)
    ''' </summary>
    ''' <remarks></remarks>
    UseTypeDefault
End Enum
