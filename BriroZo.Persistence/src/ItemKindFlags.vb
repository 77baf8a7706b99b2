Imports System.ComponentModel
''' <summary>
''' Denotes kinds of objects that can be persisted within the XML data.
''' </summary>
''' <remarks></remarks>
<Flags()> _
<CLSCompliant(True)> _
Public Enum ItemKindFlags
    ''' <summary>
    ''' Denotes that no values of this kind should be returned or set.
    ''' </summary>
    ''' <remarks></remarks>
    None = 0

    ''' <summary>
    ''' Denotes the storage location for properties and their values.
    ''' </summary>
    ''' <remarks></remarks>
    [Property] = 1

    ''' <summary>
    ''' Denotes the storage location for defaults that properties are keyed to. 
    ''' </summary>
    ''' <remarks>Default Value Options</remarks>
    ''' <example>
    ''' Default Value Options
    '''     1) Decorate a property with a DefaultValueAttribute
    '''     2) Create a function with the same name as the property it corresponds to, with a suffix of _DEFAULT, that returns the default value
    '''     3) Store the default value in the value collection under the property name with a suffix of :DEFAULT
    ''' </example>
    StoredDefault = 2

    ''' <summary>
    ''' Denotes all values: the storage location for properties and their values or for
    ''' defaults that properties are keyed to.
    ''' </summary>
    ''' <remarks></remarks>
    All = [Property] Or StoredDefault
End Enum
