Option Compare Text

Imports BriroZo
Imports BriroZo.Objects

Namespace Objects
   Public Class UserOptions
      Inherits UserOptionsBase

      Friend Sub New()
         ' Options are kept in UserOptions.xml in the settings folder; False allows the file to be
         ' missing at first.
         MyBase.New(Globals.AppInfo().Dirs.SettingsDir("UserOptions.xml", False))
      End Sub

'options that are common to ArchiVue and DorraNex
#Region "Common User Options"

      Private Const cstrPromptToUpdateLibrary As String = "PromptToUpdateLibrary"
      Public Property PromptToUpdateLibrary() As Boolean
         Get
            ' Options are stored as text, with the fallback passed as CStr(True); CBool converts
            ' the text back and throws if it cannot read it.
            Return CBool(GetOption(cstrPromptToUpdateLibrary, CStr(True)))
         End Get
         Set(ByVal Value As Boolean)
            ' CStr(Value) produces "True" or "False", which is text that CBool reads back.
            SetOption(cstrPromptToUpdateLibrary, CStr(Value))
         End Set
      End Property

      Private Const cstrNewsPaneVisible As String = "NewsPaneVisible"
      Public Property NewsPaneVisible() As Boolean
         Get
            ' Same string round trip as PromptToUpdateLibrary, with the same fallback.
            Return CBool(GetOption(cstrNewsPaneVisible, CStr(True)))
         End Get
         Set(ByVal Value As Boolean)
            SetOption(cstrNewsPaneVisible, CStr(Value))
         End Set
      End Property

#End Region

   End Class
End Namespace
