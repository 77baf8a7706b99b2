' Exception thrown by collections that cannot be loaded from a parent record, with a fixed
' message.
Namespace Exceptions
Public Class LoadByParentNotSupportedException
  Inherits NotSupportedException

  Public Sub New()
    MyBase.New("This collection does not support loading by a parent.")
  End Sub
End Class
End Namespace
