' Defines the exceptions that SQLManager throws when no server connection is open or a required
' database is not attached.
Namespace Exceptions
Public Class ServerNotConnectedException
    Inherits ApplicationException

    Sub New()
        MyBase.New("The SQL Server instance is not connected")
    End Sub
End Class

Public Class DatabaseNotAttachedException
    Inherits ApplicationException

    Sub New()
        MyBase.New("The database is not attached")
    End Sub
End Class
End Namespace
