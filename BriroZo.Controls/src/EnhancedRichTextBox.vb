Imports System.ComponentModel

''' <summary>
''' A RichTextBoxEx under a small tool strip: bold, italic, underline, bullets and a spelling
''' check. The check first raises BeforeSpellCheck; a handler that sets Cancel does its own.
''' </summary>
<DefaultEvent("TextChanged")> _
Public Class EnhancedRichTextBox
    Inherits UserControl

    Public Event BeforeSpellCheck(ByVal sender As Object, ByRef e As CancelEventArgs)

    Private WithEvents rtbMain As New RichTextBoxEx
    Private WithEvents tsMain As New ToolStrip
    Private toolBold As New ToolStripButton("B")
    Private toolItalic As New ToolStripButton("I")
    Private toolUnderline As New ToolStripButton("U")
    Private toolBullet As New ToolStripButton("Bullets")
    Private toolSpelling As New ToolStripButton("Spelling")

    Public Sub New()
        toolBold.Font = New Font(tsMain.Font, FontStyle.Bold)
        toolItalic.Font = New Font(tsMain.Font, FontStyle.Italic)
        toolUnderline.Font = New Font(tsMain.Font, FontStyle.Underline)
        tsMain.GripStyle = ToolStripGripStyle.Hidden
        tsMain.Items.AddRange(New ToolStripItem() {toolBold, toolItalic, toolUnderline, toolBullet, New ToolStripSeparator, toolSpelling})
        rtbMain.Dock = DockStyle.Fill
        Controls.Add(rtbMain)
        Controls.Add(tsMain)
        Size = New Size(200, 100)
    End Sub

    ''' <summary>The box itself, for callers that check or format its text directly.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property RichTextBox() As RichTextBoxEx
        Get
            Return rtbMain
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DirtyManager() As BriroZo.Components.DirtyStateManager
        Get
            Return rtbMain.DirtyManager
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Rtf() As String
        Get
            Return rtbMain.Rtf
        End Get
        Set(ByVal Value As String)
            LoadRtf(rtbMain, Value)
            ' A text loaded from code (a reload, or Cancel putting the saved text back) is unchanged.
            rtbMain.DirtyManager.IsDirty = False
        End Set
    End Property

    ''' <summary>Loads an RTF text into a rich text box (this one's, and DorraNex.Common's EditBox).</summary>
    Public Shared Sub LoadRtf(ByVal Box As RichTextBox, ByVal Value As String)
        ' Mono's RichTextBox drops the formatting of a text loaded before its window is made
        ' (a box on a tab not shown yet), so the window is made first.
        Dim Window As IntPtr = Box.Handle
        Box.Rtf = If(Value, "")
        ' Mono's RichTextBox reads the document's closing \par as one more empty paragraph
        ' (RichEdit does not), so each load and save would add a line: it is taken off again.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Box.Text.EndsWith(vbLf) Then
            Box.Select(Box.TextLength - 1, 1)
            Box.SelectedText = ""
        End If
    End Sub

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return rtbMain.Text
        End Get
        Set(ByVal Value As String)
            rtbMain.Text = Value
        End Set
    End Property

    Private Sub rtbMain_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtbMain.TextChanged
        ' An edit made in the box (typing, pasting, the format buttons) marks it changed; text
        ' loaded from code does not.
        If rtbMain.Focused Then rtbMain.DirtyManager.IsDirty = True
        OnTextChanged(e)
    End Sub

    Private Sub rtbMain_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtbMain.SelectionChanged
        If rtbMain.SelectionFont Is Nothing Then Exit Sub
        toolBold.Checked = rtbMain.SelectionBold
        toolItalic.Checked = rtbMain.SelectionItalic
        toolUnderline.Checked = rtbMain.SelectionUnderline
        toolBullet.Checked = rtbMain.SelectionBullet
    End Sub

    Private Sub tsMain_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles tsMain.ItemClicked
        Select Case True
            Case e.ClickedItem Is toolBold : rtbMain.SelectionBold = Not rtbMain.SelectionBold
            Case e.ClickedItem Is toolItalic : rtbMain.SelectionItalic = Not rtbMain.SelectionItalic
            Case e.ClickedItem Is toolUnderline : rtbMain.SelectionUnderline = Not rtbMain.SelectionUnderline
            Case e.ClickedItem Is toolBullet : rtbMain.SelectionBullet = Not rtbMain.SelectionBullet
            Case e.ClickedItem Is toolSpelling : CheckSpelling() : Exit Sub
        End Select
        rtbMain_SelectionChanged(rtbMain, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Raises BeforeSpellCheck; unless a handler cancels, checks the whole text.
    ''' </summary>
    Public Sub CheckSpelling()
        Dim e As New CancelEventArgs(False)
        RaiseEvent BeforeSpellCheck(Me, e)
        If e.Cancel Then Exit Sub
        BriroZo.Correction.SpellChecker.CheckSpelling(rtbMain)
    End Sub

End Class
