' Wraps an inner text box, txtInput, in a user control that adds a spell-check button and a
' context menu with editing commands and a synonyms submenu. The wrapped properties read and write
' txtInput directly, so the control keeps no copy of the text or settings except the thesaurus
' flag. Each time the menu opens, mnuContext_Opening decides which items are shown and enabled
' from the current text, selection and clipboard. UpdateSynonymsMenu and BuildSynonyms then fill
' the submenu, and a chosen synonym goes through ReplaceSelection back into txtInput.
Option Compare Text

Imports BriroZo.Spelling.Globals
Imports System.Windows.Forms
Imports System.ComponentModel

Namespace Controls
Public Class SpellCheckTextBox : Inherits UserControl

    ' -----------------------
    ' Property Declarations
    ' -----------------------
    Private p_UseThesaurus As Boolean = True

#Region " Wrapped Properties "
    ' -----------------------
    ' Wrapped Properties
    ' -----------------------
    Public Shadows Property Text() As String
        Get
            Return txtInput.Text
        End Get
        Set(ByVal value As String)
            txtInput.Text = value
        End Set
    End Property

    <DefaultValue(False)> _
    <Category("Behavior")> _
    Public Shadows Property AcceptsReturn() As Boolean
        Get
            Return txtInput.AcceptsReturn
        End Get
        Set(ByVal value As Boolean)
            txtInput.AcceptsReturn = value
        End Set
    End Property

    <DefaultValue(False)> _
    <Category("Behavior")> _
    Public Shadows Property AcceptsTab() As Boolean
        Get
            Return txtInput.AcceptsTab
        End Get
        Set(ByVal value As Boolean)
            txtInput.AcceptsTab = value
        End Set
    End Property

    <DefaultValue(False)> _
    <Category("Behavior")> _
    Public Overloads Property [ReadOnly]() As Boolean
        Get
            Return txtInput.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            txtInput.ReadOnly = value
        End Set
    End Property

    <Category("Behavior")> _
    <DefaultValue(False)> _
    Public Shadows Property Multiline() As Boolean
        Get
            Return txtInput.Multiline
        End Get
        Set(ByVal value As Boolean)
            txtInput.Multiline = value
        End Set
    End Property

    <Category("Behavior")> _
    <DefaultValue(32767)> _
    Public Shadows Property MaxLength() As Integer
        Get
            Return txtInput.MaxLength
        End Get
        Set(ByVal value As Integer)
            txtInput.MaxLength = value
        End Set
    End Property
#End Region

    ' -----------------------
    ' Properties
    ' -----------------------    
    <DefaultValue(True)> _
    <Category("Behavior")> _
    Public Property UseSpellChecker() As Boolean
        Get
            ' Spell checking is on exactly when the check button is visible, and the context
            ' menu's check item and its divider follow this value when the menu opens.
            Return btnCheck.Visible
        End Get
        Set(ByVal value As Boolean)
            btnCheck.Visible = value
        End Set
    End Property

    <Category("Behavior")> _
    <DefaultValue(True)> _
    Public Property UseThesaurus() As Boolean
        Get
            Return p_UseThesaurus
        End Get
        Set(ByVal value As Boolean)
            p_UseThesaurus = value
        End Set
    End Property

    ' -----------------------
    ' Private methods
    ' -----------------------
    Private Sub ReplaceSelection(ByVal Word As String)
        ' Counts whitespace before the first non-whitespace character and every whitespace
        ' character after it, so the replacement keeps the selection's padding. For the selection
        ' "  word " this gives 2 and 1, and "term" is written as "  term ". An all-whitespace
        ' selection counts only as leading.
        Dim WhitespaceBefore As Integer = 0, WhitespaceAfter As Integer = 0, Selecting As Boolean = False
        For Each C As Char In txtInput.SelectedText
            If Char.IsWhiteSpace(C) Then
                If Not Selecting Then
                    WhitespaceBefore += 1
                ElseIf Selecting = True Then
                    WhitespaceAfter += 1
                End If
            Else
                Selecting = True
            End If
        Next
        Dim SelStart As Integer = txtInput.SelectionStart
        txtInput.SelectedText = String.Format("{1}{0}{2}",
                                              Word, Space(WhitespaceBefore), Space(WhitespaceAfter))
        ' Assigning SelectedText leaves the caret after the inserted text, so the start is moved
        ' back past the leading spaces and only the new word is selected, ready for another
        ' replacement.
        txtInput.SelectionStart = SelStart + WhitespaceBefore
        txtInput.SelectionLength = Word.Length
    End Sub

    Private Sub SynonymWordClicked(ByVal Sender As Object, ByVal E As EventArgs)
        ' Sender is the menu item built by BuildSynonymToolStripItem, and its caption is the
        ' synonym.
        Dim TS As ToolStripMenuItem = Sender
        ReplaceSelection(TS.Text)
    End Sub

    Private Function BuildSynonymToolStripItem(ByVal Value As String) As ToolStripItem
        Return New ToolStripMenuItem(Value, Nothing, AddressOf SynonymWordClicked)
    End Function

    Private Sub BuildSynonyms()
        ' Old suggestions are cleared on every call so items from an earlier selection don't stay
        ' in the submenu.
        toolWords.DropDownItems.Clear()
        With MainThesaurus
            ' Get the suggestions
            Dim Items As List(Of String) = .GetSuggestions(txtInput.SelectedText.Trim)
            ' With no suggestions the item stays disabled and keeps the "No Synonyms Found"
            ' caption set by UpdateSynonymsMenu.
            toolWords.Enabled = (Items.Count > 0)
            If toolWords.Enabled = True Then
                toolWords.Text = "Synonyms"
                Dim TWI As List(Of ToolStripItem) = Items.ConvertAll(New Converter(Of String, ToolStripItem)(AddressOf BuildSynonymToolStripItem))
                toolWords.DropDownItems.AddRange(TWI.ToArray)
            End If

        End With
    End Sub

    ''' <summary>
    ''' The caption is reset before BuildSynonyms runs so it reads "Synonyms" only when suggestions
    ''' exist. With the thesaurus off, the divider and submenu are hidden and nothing is looked up.
    ''' With no selection, the item is disabled and its previous drop-down items are left as they
    ''' were.
    ''' </summary>
    Private Sub UpdateSynonymsMenu(ByVal Enabled As Boolean)
        mnuDiv1.Visible = UseThesaurus
        toolWords.Visible = UseThesaurus
        If UseThesaurus Then
            toolWords.Text = "No Synonyms Found"
            toolWords.Enabled = Enabled
            If Enabled Then
                BuildSynonyms()
            End If
        End If
    End Sub

    ' -----------------------
    ' Methods
    ' -----------------------
    Public Sub Clear()
        txtInput.Clear()
    End Sub

    ' -----------------------
    ' Events
    ' -----------------------
    Private Sub txtInput_TextChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles txtInput.TextChanged
        ' Whitespace-only text leaves the check button disabled.
        btnCheck.Enabled = (Text IsNot Nothing AndAlso Text.Trim.Length > 0)
        ' Text is shadowed, so edits in txtInput are re-raised as this control's own TextChanged
        ' for its subscribers.
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub mnuContext_Opening(ByVal Sender As Object, ByVal E As CancelEventArgs) Handles mnuContext.Opening
        ' A read-only box gets no menu at all, so cut, paste, delete and synonym replacement can't
        ' change its text.
        If [ReadOnly] = True Then
            E.Cancel = True
            Return
        End If

        Dim _
            HasText As Boolean = (txtInput.Text IsNot Nothing AndAlso txtInput.Text.Length > 0),
            HasSelectedText As Boolean
        toolSelect.Enabled = HasText
        toolCheck.Enabled = HasText
        toolCheck.Visible = UseSpellChecker
        mnuDiv2.Visible = UseSpellChecker
        ' A selection only counts when the box has text.
        HasSelectedText = (HasText AndAlso
                           txtInput.SelectedText IsNot Nothing AndAlso
                           txtInput.SelectedText.Length > 0)
        toolCut.Enabled = HasSelectedText
        toolCopy.Enabled = HasSelectedText
        toolDelete.Enabled = HasSelectedText
        ' Paste availability is read from the clipboard each time the menu opens.
        toolPaste.Enabled = Clipboard.ContainsText()
        UpdateSynonymsMenu(HasSelectedText)
    End Sub

    Private Sub btnCheck_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles btnCheck.Click
        MainDialogSpellChecker.CheckControl(txtInput)
    End Sub

    Private Sub mnuContext_ItemClicked(ByVal Sender As Object, ByVal E As ToolStripItemClickedEventArgs) Handles mnuContext.ItemClicked
        ' Items are matched by reference, and any other item, such as the synonyms entry, matches
        ' no case and does nothing here.
        Select Case True
            Case E.ClickedItem Is toolSelect
                txtInput.SelectAll()
            Case E.ClickedItem Is toolCut
                txtInput.Cut()
            Case E.ClickedItem Is toolCopy
                txtInput.Copy()
            Case E.ClickedItem Is toolPaste
                txtInput.Paste()
            Case E.ClickedItem Is toolDelete
                ' Delete removes the selection without touching the clipboard, unlike Cut.
                txtInput.SelectedText = String.Empty
            Case E.ClickedItem Is toolCheck
                MainDialogSpellChecker.CheckControl(txtInput)
        End Select
    End Sub

End Class
End Namespace
