Option Compare Text

Namespace Exceptions
   Public Class ItemNotFoundException
      Inherits Exception

      ''' <summary>
      ''' Every instance carries the same fixed message, with no detail about the item.
      ''' </summary>
      Public Sub New()
         MyBase.New("The requested item was not found.")
      End Sub
   End Class
End Namespace
