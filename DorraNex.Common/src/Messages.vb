Option Compare Text

Public Module Messages
   ''' <summary>
   ''' Returns Yes, No or Cancel from a modal question box, so callers must handle all three
   ''' results.
   ''' </summary>
   Public Function PromptToSaveChanges() As MsgBoxResult
      Return MsgBox("You have not yet saved your changes." & vbCrLf & "Would you like to save them now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Save Changes")
   End Function
End Module
