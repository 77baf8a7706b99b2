' Event arguments carrying a writable Handled flag, false until a handler sets it.
Option Compare Text
Namespace BriroZoEventArgs
Public Class HandledEventArgs
    Inherits System.EventArgs

    Public Handled As Boolean = False

End Class
End Namespace
