' Wraps a rich-text editor in a user control with a formatting toolbar, a header strip and a
' context menu for clipboard, spelling and synonym actions. Toolbar clicks, color buttons and the
' font dialog act on the editor's current selection, and some of them offer to apply to all text
' when nothing is selected. After selection changes, text changes and toolbar clicks,
' UpdateToolbar re-reads the selection font so the bold, italic and underline buttons match the
' caret. Edits in the editor are passed on as this control's TextChanged event. The Text property
' sets the header caption rather than the content, which is reached through PlainText and
' RichText.
Option Compare Text
Option Explicit On
Option Strict On

Namespace Controls
''' <summary>
''' Makes TextChanged the event a designer wires up by default, and here it reports edits in the
''' editor body.
''' </summary>
<System.ComponentModel.DefaultEvent("TextChanged")> Public Class EditBox
    Inherits System.Windows.Forms.UserControl

#Region "  Class Level Variables And Controls  "

    ''' <summary>
    ''' Kept as a field with events so its Apply button can restyle the selection while the dialog
    ''' is still open; the same dialog is reused on each font click.
    ''' </summary>
    Private WithEvents MainFontDialog As New System.Windows.Forms.FontDialog

    ''' <summary>
    ''' Backs UseSpellChecker, which only shows or hides the spell-check item and divider of the
    ''' context menu; the toolbar spell-check button does not read it.
    ''' </summary>
    Private p_UseSpellCheck As Boolean = True
    ''' <summary>
    ''' Backs UseThesaurus, which decides whether the synonyms submenu and its divider are shown
    ''' when the context menu opens.
    ''' </summary>
    Private p_UseThesaurus As Boolean = True

#End Region 'Class Level Variables And Controls


#Region "  Control - Declarations  "


    ''' <summary>
    ''' Raised for content edits in the editor and after ResetToDefaultFont, not when the header
    ''' caption changes.
    ''' </summary>
    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ExpandClicked(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Text is redirected to the header label, so this fires from the explicit calls in this class
    ''' rather than from setting Text.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        RaiseEvent TextChanged(Me, e)
    End Sub
    ''' <summary>
    ''' Raised when the expand button is clicked; the control does nothing else with the click.
    ''' </summary>
    Protected Sub OnExpandClicked(ByVal e As System.EventArgs)
        RaiseEvent ExpandClicked(Me, e)
    End Sub

#End Region 'Control - Declarations


#Region "  Constructors  "

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Forces the editor's window handle to be created now, before the control is shown on a
        ' form.
        Me.rtbMain.CreateControl()

        ' Adds the "Flow" toolbar to the system toolbar manager
        BriroZo.Utils.UI.Toolbars.MakeControlToolbar(Me.MainToolStrip)

    End Sub

#End Region 'Constructors


#Region "  Properties  "

    <System.ComponentModel.Browsable(True), _
      System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
      System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Overrides Property Text() As String
        Get
            ' Text is the header label's caption, not the editor content; PlainText and RichText
            ' carry the content.
            Return Me.tslMain.Text
        End Get
        Set(ByVal Value As String)
            Me.tslMain.Text = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
      Public Property ShowHeader() As Boolean
        Get
            Return Me.MainHeaderStrip.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.MainHeaderStrip.Visible = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
      System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property PlainText() As String
        Get
            Return Me.rtbMain.Text
        End Get
        Set(ByVal Value As String)
            Me.rtbMain.Text = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
      System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
      System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property RichText() As String
        Get
            Return Me.rtbMain.Rtf
        End Get
        Set(ByVal Value As String)
            Try
                ' If the value cannot be loaded as RTF, it is stored as plain text instead, so any
                ' string can be assigned without an exception reaching the caller.
                BriroZo.Controls.EnhancedRichTextBox.LoadRtf(Me.rtbMain, Value)
            Catch ex As Exception
                Me.rtbMain.Text = Value
            End Try
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> _
      Public Property LockContent() As Boolean
        Get
            Return Me.rtbMain.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Locking hides the formatting toolbar and makes the editor read-only;
            ' mnuContext_Opening also suppresses the context menu while locked.
            Me.MainToolStrip.Visible = Not Value
            Me.rtbMain.ReadOnly = Value
        End Set
    End Property

    <System.ComponentModel.Category("Behavior"), _
      System.ComponentModel.DefaultValue(True)> _
      Public Property UseSpellChecker() As Boolean
        Get
            Return Me.p_UseSpellCheck
        End Get
        Set(ByVal Value As Boolean)
            Me.p_UseSpellCheck = Value
        End Set
    End Property

    <System.ComponentModel.Category("Behavior"), _
      System.ComponentModel.DefaultValue(True)> _
    Public Property UseThesaurus() As Boolean
        Get
            Return Me.p_UseThesaurus
        End Get
        Set(ByVal Value As Boolean)
            Me.p_UseThesaurus = Value
        End Set
    End Property

    <System.ComponentModel.Category("Data")> _
      Public Property DynamicMenuGroup() As String
        Get
            ' Passes through to the dynamic menu manager, whose ItemClick inserts text into this
            ' editor through dmmMain_ItemClick.
            Return Me.MainDynamicMenuManager.GroupName
        End Get
        Set(ByVal Value As String)
            Me.MainDynamicMenuManager.GroupName = Value
        End Set
    End Property

#End Region 'Properties


#Region "  Methods  "

    ''' <summary>
    ''' Resets the selection to the control's font in regular style, the editor's fore color and
    ''' left alignment. With an empty selection it asks first, and on Yes it applies to all text and
    ''' clears the undo history. No is the default button, so pressing Enter cancels.
    ''' </summary>
    Public Sub ResetFormatting()
        With Me.rtbMain
            ' Captured before any SelectAll so the caret can be put back afterwards; when Empty,
            ' SelLength is 0, so restoring leaves a bare caret at the old position.
            Dim Empty As Boolean = (.SelectionLength = 0)
            Dim SelStart As Integer = .SelectionStart
            Dim SelLength As Integer = .SelectionLength

            If Empty Then
                ' Check with the user if nothing is currently selected
                Beep()
                If MsgBox("Since nothing is currently selected, continuing will" & Chr(13) & Chr(10) & _
                          "remove the formatting from all of the text below." & Chr(13) & Chr(10) & _
                          Chr(13) & Chr(10) & _
                          "Do you want to clear all text formatting?", _
                          MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, _
                          "Clear formatting") = MsgBoxResult.No Then Exit Sub
                .SelectAll()
                .ClearUndo()
            End If

            ' Reset the formatting back to normal (of the selected text)
            .SelectionFont = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Regular)
            .SelectionColor = .ForeColor
            .SelectionAlignment = Windows.Forms.HorizontalAlignment.Left
            If Empty Then
                .SelectionStart = SelStart
                .SelectionLength = SelLength
            End If
        End With
    End Sub

#End Region 'Methods


#Region "  Private Methods  "

    ''' <summary>
    ''' Runs after selection changes, text changes and every toolbar click so the style buttons
    ''' follow the font at the caret.
    ''' </summary>
    Private Sub UpdateToolbar()
        ' SelectionFont is Nothing when the selection spans more than one font. In that case the
        ' buttons keep their previous checked state. It is read once, as RichTextBoxEx reads it,
        ' where Mono's RichTextBox throws (a line just made).
        Dim SelectionFont As System.Drawing.Font = BriroZo.Controls.RichTextBoxEx.SelectionFontOf(Me.rtbMain)
        If SelectionFont Is Nothing Then
            Exit Sub
        End If
        With SelectionFont
            Me.toolBold.Checked = .Bold
            Me.toolItalic.Checked = .Italic
            Me.toolUnderline.Checked = .Underline
        End With
    End Sub

    Private Sub SetColor()
        SetColor(Nothing)
    End Sub

    ''' <summary>
    ''' With a color, applies it directly; with Nothing, shows a color dialog and calls itself with
    ''' the chosen color. The original selection is restored at the end, so a caret at 5 with length
    ''' 0 ends back at 5 with nothing selected, even after the color was applied to all text.
    ''' </summary>
    Private Sub SetColor(ByVal TextColor As System.Nullable(Of System.Drawing.Color))
        With Me.rtbMain
            Dim StartPosition As Integer = .SelectionStart
            Dim SelectionLength As Integer = .SelectionLength

            ' Empty selection: confirm, then widen to the whole text. Because this happens before
            ' the recursive call, the inner call normally sees a non-empty selection and does not
            ' ask again.
            If .SelectionLength = 0 Then
                ' If nothing is selected, ask if the user wants to change all of the text
                If MsgBox("Nothing is currently selected.  If you continue," & Chr(13) & Chr(10) & _
                          "this change will apply to all of the text in the control." & Chr(13) & Chr(10) & _
                          Chr(13) & Chr(10) & _
                          "Are you sure?", _
                          MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Nothing Selected") = MsgBoxResult.No Then _
                    Exit Sub

                ' Select all and proceed to set the color
                .SelectAll()
            End If

            If TextColor.HasValue = True Then
                .SelectionColor = TextColor.Value
            Else
                Dim HideSelect As Object = .HideSelection
                ' Keeps the selection highlighted while the modal dialog has focus; the old value
                ' is put back once the dialog closes.
                .HideSelection = False
                ' First allow the user to select a color from the common dialog
                Dim ColorDlg As New System.Windows.Forms.ColorDialog
                ColorDlg.FullOpen = True
                ' Any result other than Cancel applies the chosen color.
                If ColorDlg.ShowDialog(Me.ParentForm) <> Windows.Forms.DialogResult.Cancel Then
                    SetColor(ColorDlg.Color)
                End If
                ColorDlg.Dispose()
                .HideSelection = CType(HideSelect, Boolean)
            End If
            .Select(StartPosition, SelectionLength)
        End With
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then drops all rich formatting by rebuilding the content from its
    ''' plain text. Leading and trailing whitespace is trimmed on the way, so "  note  " becomes
    ''' "note".
    ''' </summary>
    Public Sub ResetToDefaultFont()
        If MsgBox("This will remove all formatting from the text." & Chr(13) & Chr(10) & _
                  Chr(13) & Chr(10) & _
                  "Are you sure?", _
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Reset Formatting") = MsgBoxResult.No Then _
            Exit Sub
        Dim TempText As String = Me.PlainText.Trim
        Me.PlainText = String.Empty
        Me.PlainText = TempText

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Replaces the selected text with Word, keeps the selection's surrounding whitespace, then
    ''' selects just the new word. Whitespace before the first non-space character counts as
    ''' leading, and whitespace after it counts as trailing. For a selection of "  cold " and Word
    ''' "chilly", leading is 2 and trailing is 1, the text becomes "  chilly " and the selection
    ''' covers the 6 characters of "chilly".
    ''' </summary>
    Private Sub ReplaceSelection(ByVal Word As String)
        Const WordWhitespaceRule As Boolean = True
        Dim SelStart As Integer
        Dim LeadingSpaces As Integer = 0
        Dim TrailingSpaces As Integer = 0
        Dim EncounteredWordIndex As Boolean = False

        For Each C As Char In Me.rtbMain.SelectedText
            If Char.IsWhiteSpace(C) Then
                If Not EncounteredWordIndex Then
                    LeadingSpaces += 1
                ElseIf EncounteredWordIndex = WordWhitespaceRule Then
                    TrailingSpaces += 1
                End If
            Else
                EncounteredWordIndex = True
            End If
        Next
        SelStart = Me.rtbMain.SelectionStart
        ' Argument 0 is the word, placed between the leading padding {1} and the trailing padding
        ' {2}.
        Me.rtbMain.SelectedText = String.Format("{1}{0}{2}", Word, Space(LeadingSpaces), Space(TrailingSpaces))
        Me.rtbMain.SelectionStart = SelStart + LeadingSpaces
        Me.rtbMain.SelectionLength = Word.Length
    End Sub

    ''' <summary>
    ''' Attached to each synonym menu item; the item's caption is the replacement word.
    ''' </summary>
    Private Sub SynonymWordClicked(ByVal Sender As System.Object, ByVal E As System.EventArgs)
        With DirectCast(Sender, System.Windows.Forms.ToolStripMenuItem)
            Me.ReplaceSelection(.Text)
        End With
    End Sub

    Private Function BuildSynonymToolStripItem(ByVal Value As String) As System.Windows.Forms.ToolStripItem
        Return New System.Windows.Forms.ToolStripMenuItem(Value, Nothing, AddressOf SynonymWordClicked)
    End Function

    ''' <summary>
    ''' Rebuilds the synonym submenu from thesaurus suggestions for the trimmed selection. Old items
    ''' are cleared first so entries do not pile up across openings. With no suggestions, the item
    ''' stays disabled and keeps the caption set by UpdateSynonymsMenu.
    ''' </summary>
    Private Sub BuildSynonyms()
        Me.toolWords.DropDownItems.Clear()

        Dim SuggestionsList As Collections.Generic.List(Of String) = BriroZo.Spelling.Globals.MainThesaurus.GetSuggestions(Me.rtbMain.SelectedText.Trim)

        Me.toolWords.Enabled = (SuggestionsList.Count > 0)
        If Me.toolWords.Enabled Then
            Me.toolWords.Text = "Synonyms"
            Dim NewMenuItems As Collections.Generic.List(Of System.Windows.Forms.ToolStripItem) = _
                SuggestionsList.ConvertAll(Of System.Windows.Forms.ToolStripItem) _
                    (New Converter(Of String, System.Windows.Forms.ToolStripItem)(AddressOf BuildSynonymToolStripItem))
            Me.toolWords.DropDownItems.AddRange(NewMenuItems.ToArray)
        End If
    End Sub

    ''' <summary>
    ''' Enabled tells whether text is selected. The caption is reset to the not-found text before
    ''' BuildSynonyms, which overwrites it only when suggestions exist.
    ''' </summary>
    Private Sub UpdateSynonymsMenu(ByVal Enabled As Boolean)
        Me.mnuDiv1.Visible = Me.UseThesaurus
        Me.toolWords.Visible = Me.UseThesaurus
        If Me.UseThesaurus Then
            Me.toolWords.Text = "No Synonyms Found"
            Me.toolWords.Enabled = Enabled
            If Enabled Then
                Me.BuildSynonyms()
            End If
        End If
    End Sub

#End Region 'Private Methods


#Region "  Event Handlers  "

    ''' <summary>
    ''' Apply in the font dialog restyles the selection while the dialog stays open; those changes
    ''' remain even if the dialog is later cancelled.
    ''' </summary>
    Private Sub MainFontDialog_Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainFontDialog.Apply
        With Me.MainFontDialog
            Me.rtbMain.SelectionFont = .Font
            Me.rtbMain.SelectionColor = .Color
        End With
    End Sub

    Private Sub MainToolStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainToolStrip.ItemClicked
        With Me.rtbMain
            Select Case True
                ' Select Case True runs the first case whose condition holds. The style toggles
                ' need a single font across the selection, so when SelectionFont is Nothing the
                ' click changes nothing. Xor flips one style bit: Bold Or Italic, Xor Bold, gives
                ' Italic.
                Case (e.ClickedItem Is Me.toolBold AndAlso .SelectionFont IsNot Nothing)
                    .SelectionFont = New System.Drawing.Font(.SelectionFont, .SelectionFont.Style Xor System.Drawing.FontStyle.Bold)
                Case (e.ClickedItem Is Me.toolItalic AndAlso .SelectionFont IsNot Nothing)
                    .SelectionFont = New System.Drawing.Font(.SelectionFont, .SelectionFont.Style Xor System.Drawing.FontStyle.Italic)
                Case (e.ClickedItem Is Me.toolUnderline AndAlso .SelectionFont IsNot Nothing)
                    .SelectionFont = New System.Drawing.Font(.SelectionFont, .SelectionFont.Style Xor System.Drawing.FontStyle.Underline)
                Case (e.ClickedItem Is Me.toolAlignLeft)
                    .SelectionAlignment = Windows.Forms.HorizontalAlignment.Left
                Case (e.ClickedItem Is Me.toolAlignCenter)
                    .SelectionAlignment = Windows.Forms.HorizontalAlignment.Center
                Case (e.ClickedItem Is Me.toolAlignRight)
                    .SelectionAlignment = Windows.Forms.HorizontalAlignment.Right
                Case (e.ClickedItem Is Me.toolFont)
                    ' HideSelection is turned off so the selection stays visible behind the modal
                    ' font dialog, and it is restored afterwards.
                    Dim OrigHideSelection As Object = .HideSelection
                    .HideSelection = False

                    With Me.MainFontDialog
                        .ShowApply = True
                        .ShowColor = True
                        .ShowEffects = True
                        .Font = Me.rtbMain.SelectionFont
                        .Color = Me.rtbMain.SelectionColor
                        ' Any result but Cancel applies the dialog's font and color to the
                        ' selection.
                        If .ShowDialog(Me.ParentForm) <> Windows.Forms.DialogResult.Cancel Then
                            Me.rtbMain.SelectionFont = .Font
                            Me.rtbMain.SelectionColor = .Color
                        End If
                    End With

                    .HideSelection = CType(OrigHideSelection, Boolean)
                Case (e.ClickedItem Is Me.toolResetFont)
                    Me.ResetFormatting()
                Case (e.ClickedItem Is Me.ToolSpellCheck)
                    BriroZo.Spelling.Globals.MainDialogSpellChecker.CheckControl(Me.rtbMain)

            End Select
        End With
        ' Refreshes the style buttons after whatever change the click made.
        Me.UpdateToolbar()
    End Sub

    ''' <summary>
    ''' Shared handler for the color buttons: fixed colors apply directly, while the other-color
    ''' button opens the color dialog through the parameterless SetColor.
    ''' </summary>
    Private Sub ColorToolClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolColorOther.Click, toolColorBlue.Click, toolColorBlack.Click, toolColorRed.Click, toolColorGreen.Click
        Select Case True
            Case (sender Is Me.toolColorBlack)
                Me.SetColor(Color.Black)
            Case (sender Is Me.toolColorRed)
                Me.SetColor(Color.Red)
            Case (sender Is Me.toolColorGreen)
                Me.SetColor(Color.Green)
            Case (sender Is Me.toolColorBlue)
                Me.SetColor(Color.Blue)
            Case (sender Is Me.toolColorOther)
                Me.SetColor()
        End Select
    End Sub

    Private Sub rtbMain_MouseDown(ByVal Sender As Object, ByVal E As System.Windows.Forms.MouseEventArgs) Handles rtbMain.MouseDown
        ' Moves keyboard focus into the editor on any mouse press.
        Me.rtbMain.Focus()
    End Sub

    Private Sub rtbMain_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbMain.SelectionChanged
        Me.UpdateToolbar()
    End Sub

    ''' <summary>
    ''' Keeps the style buttons current while typing and raises each edit as this control's
    ''' TextChanged.
    ''' </summary>
    Private Sub rtbMain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbMain.TextChanged
        Me.UpdateToolbar()

        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Reacts to the editor's Enabled change but tests this control's Enabled. When this control is
    ''' disabled while its form is enabled, or while it has no form, the content is cleared and the
    ''' background greyed; otherwise the normal window background is used.
    ''' </summary>
    Private Sub rtbMain_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbMain.EnabledChanged
        With Me.rtbMain
            If Not Me.Enabled AndAlso (Me.FindForm() Is Nothing OrElse Me.FindForm().Enabled) Then
                .Text = String.Empty
                .BackColor = System.Drawing.SystemColors.Control
            Else
                .BackColor = System.Drawing.SystemColors.Window
            End If
        End With
    End Sub

    Private Sub toolExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolExpand.Click
        Me.OnExpandClicked(EventArgs.Empty)
    End Sub

    Private Sub mnuContext_Opening(ByVal Sender As System.Object, ByVal E As System.ComponentModel.CancelEventArgs) Handles mnuContext.Opening
        ' A locked editor shows no context menu at all.
        If Me.LockContent Then
            E.Cancel = True
            Exit Sub
        End If
        ' Select-all and spell check need some text to act on.
        Dim HasText As Boolean = (Me.rtbMain.Text IsNot Nothing AndAlso Me.rtbMain.Text.Length > 0)

        Me.toolSelect.Enabled = HasText
        Me.toolCheck.Enabled = HasText
        Me.toolCheck.Visible = Me.UseSpellChecker
        Me.mnuDiv2.Visible = Me.UseSpellChecker

        ' Cut, copy, delete and synonyms need a non-empty selection.
        Dim SelectedTextPresent As Boolean = (HasText AndAlso Me.rtbMain.SelectedText IsNot Nothing AndAlso Me.rtbMain.SelectedText.Length > 0)

        Me.toolCut.Enabled = SelectedTextPresent
        Me.toolCopy.Enabled = SelectedTextPresent
        Me.toolDelete.Enabled = SelectedTextPresent

        ' Paste depends on whether the clipboard holds text when the menu opens, not on editor
        ' state.
        Me.toolPaste.Enabled = System.Windows.Forms.Clipboard.ContainsText()

        Me.UpdateSynonymsMenu(SelectedTextPresent)
    End Sub

    Private Sub mnuContext_ItemClicked(ByVal Sender As System.Object, ByVal E As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuContext.ItemClicked
        Select Case True
            Case (E.ClickedItem Is Me.toolSelect)
                Me.rtbMain.SelectAll()

            Case (E.ClickedItem Is Me.toolCut)
                Me.rtbMain.Cut()

            Case (E.ClickedItem Is Me.toolCopy)
                Me.rtbMain.Copy()

            Case (E.ClickedItem Is Me.toolPaste)
                Me.rtbMain.Paste()

            Case (E.ClickedItem Is Me.toolDelete)
                ' Delete replaces the selection with nothing and leaves the clipboard untouched.
                Me.rtbMain.SelectedText = String.Empty

            Case (E.ClickedItem Is Me.toolCheck)
                ' Runs the same shared spelling check as the toolbar button, passing the editor
                ' control.
                BriroZo.Spelling.Globals.MainDialogSpellChecker.CheckControl(Me.rtbMain)

        End Select
    End Sub

    Private Sub dmmMain_ItemClick(ByVal sender As Object, ByVal e As BriroZo.DynamicMenus.DynamicMenuItemEventArgs) Handles MainDynamicMenuManager.ItemClick
        ' Inserts the clicked dynamic-menu item's text into the editor through the manager's own
        ' ReplaceSelection, not the one in this class.
        Me.MainDynamicMenuManager.ReplaceSelection(Me.rtbMain, e.Item.Text, True)
    End Sub


#End Region 'Event Handlers


End Class
End Namespace
