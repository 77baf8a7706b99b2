Option Compare Text

Namespace Events
   Public Class EditModeEventArgs
      Inherits EventArgs

      Public ReadOnly EditMode As BriroZo.Enums.EditModeEnum

      Public Sub New(EditMode As BriroZo.Enums.EditModeEnum)
         Me.EditMode = EditMode
      End Sub
   End Class
End Namespace
