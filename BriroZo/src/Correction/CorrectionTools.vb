' Wraps two third-party correction components for Windows Forms text controls. The thesaurus
' lookup passes the selected word to a C1Thesaurus that is kept between calls, and writes a
' changed word back into the selection. It uses PaddedText so that the spaces before and after the
' selection are kept. The spell checker holds one shared C1Spell. Each CheckSpelling call resets a
' shared result to OK, the component's DialogAction event sets it to Cancel if the user cancels,
' and the call then reads it to choose the closing message.
Namespace Correction

    Public Class Thesaurus

        ''' <summary>
        ''' A selection is needed, and an empty or all-space selection only shows a warning. For
        ''' example, selecting "  cat " gives PrePadding 2, core "cat" and PostPadding 1. If the
        ''' thesaurus returns "feline", the selection becomes "  feline ". If it returns "cat"
        ''' unchanged, the control is not written to.
        ''' </summary>
        Public Shared Sub LookupWord(ByVal TextControl As TextBoxBase)

            ' Because this is Static, one thesaurus instance is created on the first call and
            ' reused by every later call.
            Static Thes As New C1.Win.C1Thesaurus.C1Thesaurus()

            Dim PText As New PaddedText(TextControl.SelectedText)
            Dim WordString As String = PText.TrimmedText

            If PText.TrimmedText.Length = 0 Then
                MsgBox("You have not selected a word to check." & vbCrLf & "Please try again.", MsgBoxStyle.Exclamation, "Nothing selected")
            Else
                Dim CheckedWord As String = Thes.CheckWord(WordString)
                If CheckedWord <> WordString Then
                    PText.TrimmedText = CheckedWord
                    TextControl.SelectedText = PText.Text
                End If
            End If

        End Sub

    End Class

    Public Class SpellChecker

        ''' <summary>
        ''' Chooses which closing message CheckSpelling shows. Never shows none, CancelOnly shows
        ''' only the cancel message, and Always shows both the complete and the cancel messages.
        ''' WhenSuggested has CancelOnly's value, so the two behave the same.
        ''' </summary>
        Public Enum ShowMessageEnum
            Never
            CancelOnly
            Always
            ' DorraNex.Commercial.Controls' name for a check that speaks up only when it had something to say: after a cancel.
            WhenSuggested = CancelOnly
        End Enum

        ''' <summary>
        ''' One component is shared by every call, and WithEvents lets SpellChecker_DialogAction see
        ''' cancels while a check runs.
        ''' </summary>
        Private Shared WithEvents SpellChecker As New C1.Win.C1Spell.C1Spell
        Private Const DEFAULT_CAPTION As String = "Check Spelling"

        ''' <summary>
        ''' Holds the outcome of the most recent check for all callers. It is set to OK at the start
        ''' of each check and to Cancel by the DialogAction handler.
        ''' </summary>
        Private Shared _DialogResult As DialogResult

        Shared Sub New()

            With SpellChecker
                ' The C1Spell control already has the correct options set for this
                ' application, and I don't want them changed.
                .IsOptionSettingFixed = True
                .OptionBtnVisible = True
            End With

        End Sub

        ''' <summary>
        ''' Private, so the class is used only through its shared members.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function CheckSpelling(ByVal ControlToCheck As Control) As DialogResult
            Return CheckSpelling(Nothing, ControlToCheck, ShowMessageEnum.Always)
        End Function

        Public Shared Function CheckSpelling(ByVal Caption As String, ByVal ControlToCheck As Control) As DialogResult
            Return CheckSpelling(Caption, ControlToCheck, ShowMessageEnum.Always)
        End Function

        Public Shared Function CheckSpelling(ByVal ControlToCheck As Control, ByVal ShowMessageWhenDone As ShowMessageEnum) As DialogResult
            Return CheckSpelling(Nothing, ControlToCheck, ShowMessageWhenDone)
        End Function

        Public Shared Function CheckSpelling(ByVal Caption As String, ByVal ControlToCheck As Control, ByVal ShowMessageWhenDone As ShowMessageEnum) As DialogResult

            If Caption Is Nothing Then Caption = DEFAULT_CAPTION

            ' Resetting before the check stops a cancel from an earlier call from carrying over
            ' into this one.
            _DialogResult = DialogResult.OK
            ControlToCheck.Focus()

            ' Set the title
            SpellChecker.DialogProp.Title = Caption

            ' Spell check the text box
            Select Case True
                Case TypeOf ControlToCheck Is ComboBox
                    ' A ComboBox is not a TextBoxBase, so its Text is checked as a string and the
                    ' corrected result is assigned back.
                    ControlToCheck.Text = SpellChecker.CheckString(ControlToCheck.Text, C1.Win.C1Spell.BadWordDialogEnum.General)
                Case Else
                    ' Every other control is cast to TextBoxBase, so a control of any other type
                    ' throws InvalidCastException here. HideSelection is saved and then restored
                    ' after CheckControl, so the control ends with the setting it had before the
                    ' check.
                    Dim HideSel As Boolean = DirectCast(ControlToCheck, TextBoxBase).HideSelection
                    SpellChecker.CheckControl(ControlToCheck)
                    DirectCast(ControlToCheck, TextBoxBase).HideSelection = HideSel
            End Select

            ' Check DialogResult to see if the user clicked Cancel
            Select Case _DialogResult
                Case DialogResult.OK
                    If ShowMessageWhenDone = ShowMessageEnum.Always Then
                        ShowCompleteMessage()
                    End If
                Case DialogResult.Cancel
                    If ShowMessageWhenDone = ShowMessageEnum.Always OrElse ShowMessageWhenDone = ShowMessageEnum.CancelOnly Then
                        ShowCancelMessage()
                    End If
            End Select

            Return _DialogResult
        End Function

        Public Shared Function CheckSpelling(ByVal StringToCheck As String) As String
            Return CheckSpelling(DEFAULT_CAPTION, StringToCheck)
        End Function

        ''' <summary>
        ''' Checks a bare string and returns the corrected text, with no closing message.
        ''' </summary>
        Public Shared Function CheckSpelling(ByVal Caption As String, ByVal StringToCheck As String) As String

            _DialogResult = DialogResult.OK
            SpellChecker.DialogProp.Title = Caption
            Return SpellChecker.CheckString(StringToCheck, C1.Win.C1Spell.BadWordDialogEnum.General)

        End Function

        Public Shared Sub ShowCompleteMessage()
            MsgBox("The spell check is complete.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Spell Check Complete")
        End Sub

        Public Shared Sub ShowCancelMessage()
            MsgBox("The spell check was cancelled.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Spell Check Cancelled")
        End Sub

        ''' <summary>
        ''' Runs during CheckString or CheckControl. Only a cancel action changes the shared result,
        ''' and every other action leaves it as OK.
        ''' </summary>
        Private Shared Sub SpellChecker_DialogAction(ByVal sender As Object, ByVal e As C1.Win.C1Spell.DialogActionEventArgs) Handles SpellChecker.DialogAction
            Select Case e.Action
                Case C1.Win.C1Spell.DialogActionEnum.Cancel
                    _DialogResult = DialogResult.Cancel
            End Select
        End Sub

        ''' <summary>
        ''' Passes straight through to the shared component, so a change affects every later check.
        ''' </summary>
        Public Shared Property MainDictionaryFile() As String
            Get
                Return SpellChecker.MainDictFile
            End Get
            Set(ByVal Value As String)
                SpellChecker.MainDictFile = Value
            End Set
        End Property

        Public Shared Property CustomDictionaryFiles() As String()
            Get
                Return SpellChecker.CustomDictFiles
            End Get
            Set(ByVal Value As String())
                SpellChecker.CustomDictFiles = Value
            End Set
        End Property

    End Class

    Public Class PaddedText

        Public PrePadding As Integer = 0
        Public PostPadding As Integer = 0
        Public TrimmedText As String = String.Empty


        Public Sub New(ByVal Text As String)
            Me.Text = Text
        End Sub

        Public Property Text() As String
            Get
                ' The padding is rebuilt from the counts as plain spaces around the core.
                Return Space(PrePadding) & TrimmedText & Space(PostPadding)
            End Get
            Set(ByVal Value As String)
                ' Value must not be Nothing, because ToCharArray would then throw. Only the space
                ' character counts as padding, so tabs stay in TrimmedText. An empty string gives
                ' 0, 0 and an empty core.
                Dim TextChars() As Char = Value.ToCharArray

                PrePadding = 0
                PostPadding = 0

                Dim istrc As Integer
                ' parse the beginning of the string
                For istrc = 0 To TextChars.Length - 1
                    If Not TextChars(istrc) = " "c Then Exit For
                    PrePadding += 1
                Next istrc

                ' parse the end of the string
                For istrc = TextChars.Length - 1 To PrePadding Step -1
                    If Not TextChars(istrc) = " "c Then Exit For
                    PostPadding += 1
                Next istrc

                TrimmedText = Value.Substring(PrePadding, Value.Length - PrePadding - PostPadding)
            End Set
        End Property

    End Class

End Namespace
