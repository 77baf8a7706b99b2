' Gives one shared instance each of the inline, dialog and combined spell checkers and the
' thesaurus. Each instance is created on the first read of its property and then returned on every
' later read.
Imports System.Windows.Forms

Public Module Globals
    Public ReadOnly Property MainInlineSpellChecker() As InlineSpellChecker
        <DebuggerHidden()> Get
            ' Visual Basic runs a Static local's initializer only once, so every caller gets this
            ' same instance and its registered controls.
            Static _MainInlineSpellChecker As New InlineSpellChecker()
            Return _MainInlineSpellChecker
        End Get
    End Property

    Public ReadOnly Property MainDialogSpellChecker() As DialogSpellChecker
        <DebuggerHidden()> Get
            Static _MainDialogSpellChecker As New DialogSpellChecker()
            Return _MainDialogSpellChecker
        End Get
    End Property

    Public ReadOnly Property MainCombinedSpellChecker() As CombinedSpellChecker
        <DebuggerHidden()> Get
            Static _MainCombinedSpellChecker As New CombinedSpellChecker()
            Return _MainCombinedSpellChecker
        End Get
    End Property

    Public ReadOnly Property MainThesaurus() As Thesaurus
        <DebuggerHidden()> Get
            Static _MainThesaurus As New Thesaurus()
            Return _MainThesaurus
        End Get
    End Property

End Module
