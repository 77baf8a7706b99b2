' Extends the RapidSpell rich text box with a right-click menu built from up to three parts: a
' caller-supplied strip, a synonyms entry fed by the global thesaurus, and a standard edit menu.
' The caller's strip is kept in the shadowing ContextMenuStripDefault, and the assembled strip
' sits in the base property of the same name. Changing any setting reverts the merge and drops the
' assembled strip. The next focus at run time rebuilds it and hooks Opened, which enables items
' and fills the synonym list.
Option Compare Text
Option Explicit On
Option Strict On
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Keyoti.RapidSpell

Namespace Controls
Public Class AutoRegisterRichTextBox
    Inherits Keyoti.RapidSpell.AYTRichTextBox
    Private p_UseEditMenu As Boolean = False
    Private p_UseSynonyms As Boolean = False
    ''' <summary>
    ''' Source strip exposed by the shadowing ContextMenuStripDefault; the base property of that
    ''' name holds the strip built from it.
    ''' </summary>
    Private p_ContextMenuStripDefault As ContextMenuStrip = Nothing

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' These pass-through overrides keep base behaviour and only hide the properties from the
    ''' designer, the property grid and serialized designer code.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Overrides Property ContextMenu() As System.Windows.Forms.ContextMenu
        Get
            Return MyBase.ContextMenu
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenu)
            MyBase.ContextMenu = value
        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Overrides Property ContextMenuDefault() As System.Windows.Forms.ContextMenu
        Get
            Return MyBase.ContextMenuDefault
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenu)
            MyBase.ContextMenuDefault = value
        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Overrides Property ContextMenuStrip() As System.Windows.Forms.ContextMenuStrip
        Get
            Return MyBase.ContextMenuStrip
        End Get
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            MyBase.ContextMenuStrip = value
        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property ShowCutCopyPasteContextMenu() As Boolean
        Get
            Return MyBase.ShowCutCopyPasteContextMenu
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowCutCopyPasteContextMenu = value
        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property UnderlineYOffset() As Integer
        Get
            Return MyBase.UnderlineYOffset
        End Get
        Set(ByVal value As Integer)
            MyBase.UnderlineYOffset = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property UseEditMenu() As Boolean
        Get
            Return p_UseEditMenu
        End Get
        Set(ByVal value As Boolean)
            ' Only a real change tears down the built strip. RevertMerge hands the merged items
            ' back to the caller's strip, and clearing the base property makes
            ' AssignContextMenuStrip build afresh on the next focus.
            If p_UseEditMenu <> value Then
                If Not MyBase.ContextMenuStripDefault Is Nothing AndAlso Not p_ContextMenuStripDefault Is Nothing Then ToolStripManager.RevertMerge(MyBase.ContextMenuStripDefault, p_ContextMenuStripDefault)
                MyBase.ContextMenuStripDefault = Nothing
                p_UseEditMenu = value
            End If
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property UseSynonyms() As Boolean
        Get
            Return p_UseSynonyms
        End Get
        Set(ByVal value As Boolean)
            If p_UseSynonyms <> value Then
                If Not MyBase.ContextMenuStripDefault Is Nothing AndAlso Not p_ContextMenuStripDefault Is Nothing Then ToolStripManager.RevertMerge(MyBase.ContextMenuStripDefault, p_ContextMenuStripDefault)
                MyBase.ContextMenuStripDefault = Nothing
                p_UseSynonyms = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Overloads hides the base property here, so callers set the source strip while the base keeps
    ''' the built one.
    ''' </summary>
    <DefaultValue(GetType(ContextMenuStrip), "Nothing")> _
    Public Overloads Property ContextMenuStripDefault() As ContextMenuStrip
        Get
            Return p_ContextMenuStripDefault
        End Get
        Set(ByVal value As ContextMenuStrip)
            ' The revert must run before the field is replaced, because it needs the strip whose
            ' items were merged, not the new value.
            If Not p_ContextMenuStripDefault Is value Then
                If Not MyBase.ContextMenuStripDefault Is Nothing AndAlso Not p_ContextMenuStripDefault Is Nothing Then ToolStripManager.RevertMerge(MyBase.ContextMenuStripDefault, p_ContextMenuStripDefault)
                MyBase.ContextMenuStripDefault = Nothing
                p_ContextMenuStripDefault = value
            End If
        End Set
    End Property

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        ' Here focus only builds the menu, and only when Utils.Development.IsRunTime is true.
        If Utils.Development.IsRunTime Then
            AssignContextMenuStrip()
        End If
    End Sub


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Parts come in the order caller items, synonyms entry, edit items, with a separator only
    ''' between parts that are present. For example, with no caller strip and both flags on, the
    ''' menu is No Synonyms Found, a separator, then the edit items.
    ''' </summary>
    Private Function BuildContextMenuStrip() As ContextMenuStrip
        Dim Result As New ContextMenuStrip
        If Not p_ContextMenuStripDefault Is Nothing Then
            ToolStripManager.Merge(p_ContextMenuStripDefault, Result)
        End If
        If p_UseSynonyms Then
            If Not p_ContextMenuStripDefault Is Nothing Then
                Result.Items.Add(New ToolStripSeparator)
            End If
            Result.Items.Add(New ToolStripMenuItem("No Synonyms Found", Nothing, Nothing, "toolSynonyms"))
        End If
        If p_UseEditMenu Then
            If Not p_ContextMenuStripDefault Is Nothing OrElse p_UseSynonyms Then
                Result.Items.Add(New ToolStripSeparator)
            End If
            ' The handler passed here switches on item names, so the edit items must carry the
            ' keys toolSelectAll, toolCut and the rest.
            ToolStripManager.Merge(Utils.UI.Menus.GetDefaultEditContextMenuStrip(AddressOf EditMenu_ItemClicked), Result)
        End If
        Return Result
    End Function

    Private Function BuildSynonymToolStripItem(ByVal Value As String) As ToolStripItem
        Return New ToolStripMenuItem(Value, Nothing, AddressOf SynonymsMenu_ItemClicked)
    End Function

    Private Sub UpdateToolStripItem(ByVal Name As String, ByVal Enabled As Boolean)
        ' An absent key, such as an edit item while UseEditMenu is off, returns Nothing and is
        ' skipped.
        Dim ItemToUpdate As ToolStripItem = MyBase.ContextMenuStripDefault.Items.Item(Name)
        If Not ItemToUpdate Is Nothing Then
            ItemToUpdate.Enabled = Enabled
        End If
    End Sub

    Private Sub UpdateSynonyms(ByVal Enabled As Boolean)
        ' The item is found by its toolSynonyms key. Each opening resets it and disables it when
        ' nothing is selected. With a selection, it clears the old children and looks up the
        ' trimmed text, and it is enabled and renamed only when at least one suggestion returns.
        Dim Synonyms As ToolStripMenuItem = CType(MyBase.ContextMenuStripDefault.Items.Item("toolSynonyms"), ToolStripMenuItem)
        If Not Synonyms Is Nothing Then
            Synonyms.Text = "No Synonyms Found"
            Synonyms.Enabled = Enabled
            If Enabled Then
                Synonyms.DropDownItems.Clear()
                Dim Suggestions As List(Of String) = Globals.MainThesaurus.GetSuggestions(Me.SelectedText.Trim)
                Synonyms.Enabled = (Suggestions.Count > 0)
                If Synonyms.Enabled Then
                    Synonyms.Text = "Synonyms"
                    'Get the suggestions in toolstrip items
                    Dim Children As List(Of ToolStripItem) = Suggestions.ConvertAll(AddressOf BuildSynonymToolStripItem)
                    'Add children to suggestion item
                    Synonyms.DropDownItems.AddRange(Children.ToArray)
                End If
            End If
        End If
    End Sub

    Private Sub AssignContextMenuStrip()
        ' An existing built strip returns early so Opened is not hooked twice; with no part
        ' enabled, nothing is built.
        If Not MyBase.ContextMenuStripDefault Is Nothing Then
            Exit Sub
        ElseIf p_ContextMenuStripDefault Is Nothing AndAlso Not p_UseSynonyms AndAlso Not p_UseEditMenu Then
            Exit Sub
        End If
        MyBase.ContextMenuStripDefault = BuildContextMenuStrip()
        AddHandler MyBase.ContextMenuStripDefault.Opened, AddressOf ContextMenuStrip_Opened
    End Sub

    Private Sub ReplaceSelection(ByVal Word As String)
        Const BOL As Boolean = True
        Dim LeadingSpaces As Integer = 0
        Dim TrailingSpaces As Integer = 0
        Dim InWord As Boolean = False
        ' Counts whitespace before the first non-space character and after the last one;
        ' TrailingSpaces resets at each non-space, so inner gaps are dropped. For example, ' big
        ' ' gives 1 leading and 2 trailing.
        For Each Ch As Char In SelectedText
            If Char.IsWhiteSpace(Ch) Then
                If InWord = False Then
                    LeadingSpaces += 1
                ElseIf InWord = BOL Then
                    TrailingSpaces += 1
                End If
            Else
                InWord = True
                TrailingSpaces = 0
            End If
        Next

        Dim AbsoluteStart As Integer = SelectionStart
        ' Each counted character returns as a plain space. Continuing the example, 'large' becomes
        ' ' large  ', and the selection then moves to start plus 1 with length 5.
        SelectedText = String.Format("{1}{0}{2}", Word, Space(LeadingSpaces), Space(TrailingSpaces))
        SelectionStart = AbsoluteStart + LeadingSpaces
        SelectionLength = Word.Length
        ' Clears the underline over the new word through GetTBU, using the global inline checker's
        ' style and colour.
        With Globals.MainInlineSpellChecker
            GetTBU.RemoveUnderline(SelectionStart, SelectionLength, .UnderlineStyle, .UnderlineColor)
        End With
    End Sub

    Private Sub ContextMenuStrip_Opened(ByVal Sender As Object, ByVal E As System.EventArgs)
        Dim HasText As Boolean = (Not Me.Text Is Nothing AndAlso Me.Text.Length > 0)
        Dim HasSelectedText As Boolean = (HasText AndAlso Not Me.SelectedText Is Nothing AndAlso Me.SelectedText.Length > 0)
        UpdateToolStripItem("toolSelectAll", HasText)
        UpdateToolStripItem("toolCut", HasSelectedText)
        UpdateToolStripItem("toolCopy", HasSelectedText)
        UpdateToolStripItem("toolPaste", Clipboard.ContainsText)
        UpdateToolStripItem("toolDelete", HasSelectedText)
        UpdateToolStripItem("toolSpelling", HasText)
        UpdateSynonyms(HasSelectedText)
    End Sub
    Private Sub EditMenu_ItemClicked(ByVal Sender As Object, ByVal E As System.EventArgs)
        Dim Item As ToolStripItem = CType(Sender, ToolStripItem)
        ' Option Compare Text makes these name matches case-insensitive.
        Select Case Item.Name
            Case "toolSelectAll" : MyClass.SelectAll()
            Case "toolCut" : MyClass.Cut()
            Case "toolCopy" : MyClass.Copy()
            Case "toolPaste" : MyClass.Paste()
            Case "toolDelete" : MyClass.SelectedText = String.Empty
            Case "toolSpelling" : Globals.MainDialogSpellChecker.CheckControl(Me)
        End Select
    End Sub
    Private Sub SynonymsMenu_ItemClicked(ByVal Sender As Object, ByVal E As System.EventArgs)
        Dim Suggestion As ToolStripMenuItem = CType(Sender, ToolStripMenuItem)
        ' The clicked item's text is the synonym itself, as BuildSynonymToolStripItem set it.
        ReplaceSelection(Suggestion.Text)
    End Sub

End Class
End Namespace
