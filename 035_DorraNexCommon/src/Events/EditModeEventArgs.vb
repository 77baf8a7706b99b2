Option Compare Text

Namespace Events
   Public Class EditModeEventArgs
      Inherits EventArgs

      Public ReadOnly EditMode As Common.Enums.EditModeEnum

      Public Sub New(EditMode As Common.Enums.EditModeEnum)
         Me.EditMode = EditMode
      End Sub
   End Class
End Namespace
