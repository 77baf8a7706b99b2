Option Compare Text

Namespace Exceptions
   Public Class NameInUseException
      Inherits Exception

      ''' <summary>
      ''' Name is joined into the message as given; a Nothing name leaves an empty gap.
      ''' </summary>
      Public Sub New(ByVal Name As String)
         MyBase.New(("The name " & Name & " is already in use!"))
      End Sub
   End Class
End Namespace
