' Couples one as-you-type checker with one dialog checker through a RapidSpell coupler and hands
' both back. Either constructor argument given as Nothing falls back to the matching global
' checker, and the parameterless constructor uses both globals.
Imports Keyoti.RapidSpell

Public Class CombinedSpellChecker

    Private SpellCoupler As New Keyoti.RapidSpell.RapidSpellAYTDialogCoupler

    Friend Sub New()
        Me.New(Globals.MainInlineSpellChecker, Globals.MainDialogSpellChecker)
    End Sub
    Friend Sub New(ByVal InlineSpellChecker As Keyoti.RapidSpell.RapidSpellAsYouType, ByVal DialogSpellChecker As RapidSpellDialog)
        With SpellCoupler
            ' IIf evaluates both branches, so the global checker is read even when an argument is
            ' supplied.
            .RapidSpellAsYouType = IIf(InlineSpellChecker Is Nothing, Globals.MainInlineSpellChecker, InlineSpellChecker)
            .RapidSpellDialog = IIf(DialogSpellChecker Is Nothing, Globals.MainDialogSpellChecker, DialogSpellChecker)
        End With
    End Sub

    Public ReadOnly Property InlineSpellChecker() As InlineSpellChecker
        Get
            Return SpellCoupler.RapidSpellAsYouType
        End Get
    End Property

    Public ReadOnly Property DialogSpellChecker() As DialogSpellChecker
        Get
            Return SpellCoupler.RapidSpellDialog
        End Get
    End Property

End Class
