' Declares two exceptions: one for a method that does not belong to a property, and one for a
' property with no default attribute or default property.
Option Compare Text

Public Module Exceptions


  Public Class NonPropertyBasedMethodException
    Inherits Exception

    Public Sub New(ByVal MethodName As String)
      MyBase.New(String.Format("The method '{0}' does not belong to a property.", MethodName))
    End Sub
  End Class

  Public Class NoDefaultDefinedException
    Inherits Exception

    Public Sub New(ByVal PropertyName As String)
      MyBase.New(String.Format("No default attribute or default property defined for property {0}", PropertyName))
    End Sub
  End Class

End Module
