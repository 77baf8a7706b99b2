Option Compare Text

Imports System
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Drawing


''' <summary>
''' Shared helpers that do their work through one hidden RichTextBox, guarded by s_LockObj.
''' </summary>
Public Class RTFProcessor
    ' Constant Format Strings and RegularExpressions used by this class
    Private Const c_FontSizeFormat As String = "\fs{0}"

    ' Matches the single font specification in the Font Table Group
    Private Const c_FontTableEntryRegex As String = "{\\f0[^{]+;}"

    ' Matches the entire Font Table Group
    Private Const c_FontTableRegex As String = "{\\f\d.+;}"

    ' Matches strings like \f0 or \f11 but not {\f0 or {\f11 (for font table replacement)
    Private Const c_FontKeysRegex As String = "(?<!{)\\f\d+"

    ' Matches strings like \fs20 (to remove all font size specifications)
    Private Const c_FontSizeRegex As String = "\\fs\d+"

    ' The rest of an RTF group up to its own closing bracket, counting the nested groups (Depth)
    ' and skipping escaped brackets
    Private Const c_GroupRestRegex As String = "(?>\\[\\{}]|[^{}]|{(?<Depth>)|}(?<-Depth>))*(?(Depth)(?!))}"

    ' Matches an embedded object RTF group up to its own closing bracket
    ' Important for embedded objects that don't contain an pict group
    Private Const c_ObjectEmbeddedRegex As String = "{\\object" & c_GroupRestRegex
    ''' <summary>
    ''' Matches a picture group up to its own closing bracket, with its nested groups.
    ''' </summary>
    Private Const c_PictEmbeddedRegex As String = "{\\pict" & c_GroupRestRegex

    ' Locking object for shared access
    Private Shared ReadOnly s_LockObj As New Object

    ' RichTextBox used to do the dirty work!
    Private Shared ReadOnly s_RichTextBox As New RichTextBox()
    ''' <summary>
    ''' The box gets no window handle: Rtf and Text work without one, and with one Mono lays out
    ''' each text through libgdiplus, which breaks the native heap when the import's worker thread
    ''' does so while the UI thread measures a label.
    ''' </summary>
    Shared Sub New()
        With s_RichTextBox
            .Text = "dummy"
        End With

    End Sub

    ' Extract a single entry in the RTF Font Table mapped to the font
    Public Shared Function GetFontTableEntry(ByVal [Font] As Font) As String
        Dim strMatchInfo As String
        ' Setting the font and reading Rtf must happen together, because every helper shares the
        ' one box.
        SyncLock s_LockObj
            ' Temporarily set the font on the TextBox
            ' Find the font table entry on the RichTextBox (with RE)
            s_RichTextBox.Font = [Font]
            ' Returns an empty string when no {\f0 entry matches, and the font table is then
            ' replaced with nothing.
            strMatchInfo = Regex.Match(s_RichTextBox.Rtf, c_FontTableEntryRegex).Value
        End SyncLock
        Return strMatchInfo
    End Function

    ''' <summary>
    ''' Grabs the revised font and sets in all areas so text can be pasted into or from this control.
    ''' </summary>
    Public Shared Function ForceSingleFont(ByVal RTF As String, ByVal Font As Font) As String
        Dim strTempRTF As String = ReplaceFontTable(RTF, GetFontTableEntry(Font))

        strTempRTF = ForceSingleFontSize(strTempRTF, Font.Size)
        Return strTempRTF
    End Function


    ' Removes all but the first font entry in the font table, and sets
    ' all strings of text to use that one font entry
    Public Shared Function ReplaceFontTable(ByVal RTF As String, ByVal FontTableEntry() As String) As String
        ' Joined with no separator, so {"{\f0 A;}", "{\f1 B;}"} becomes "{\f0 A;}{\f1 B;}".
        Dim strFontEntry As String = String.Join(String.Empty, FontTableEntry)
        Return ReplaceFontTable(RTF, strFontEntry)
    End Function


    ' Removes all but the first font entry in the font table, and sets
    ' all strings of text to use that one font entry
    Public Shared Function ReplaceFontTable(ByVal RTF As String, ByVal FontTableEntries As String) As String
        ' Runs first. The lookbehind keeps the {\fN entries, so the table pattern below still
        ' finds them.
        Dim m_RTF As String = Regex.Replace(RTF, c_FontKeysRegex, String.Empty)
        ' Without Singleline, .+ runs to the last ";}" on the line where the table starts.
        m_RTF = Regex.Replace(m_RTF, c_FontTableRegex, FontTableEntries)
        Return m_RTF
    End Function

    ' Removes all references to font size and inserts a single one
    Public Shared Function ForceSingleFontSize(ByVal RTF As String, ByVal FontSize As Single) As String
        Dim m_RTF As String = Regex.Replace(RTF, c_FontSizeRegex, String.Empty)
        ' \fs is in half-points, so 10.25pt gives 20.5, rounded to \fs21. The size goes in after
        ' the first line end, CrLf or Lf alike.
        Return m_RTF.Insert(m_RTF.IndexOf(ControlChars.Lf) + 1, String.Format(c_FontSizeFormat, Math.Round(FontSize * 2, MidpointRounding.AwayFromZero)))
    End Function

    ' Remove a block of text containing an embedded image
    Public Shared Function RemoveImages(ByVal RTF As String) As String
        ' Objects are removed first so the \pict groups inside them go too.
        Dim m_RTF As String = Regex.Replace(RTF, c_ObjectEmbeddedRegex, String.Empty, RegexOptions.Singleline)
        m_RTF = Regex.Replace(m_RTF, c_PictEmbeddedRegex, String.Empty)
        Return m_RTF
    End Function

    ' Convert the plain text to rich text
    ' with the specific font
    Public Shared Function ConvertTextToRTF(ByVal PlainText As String, ByVal [Font] As Font) As String
        Dim strRtf As String
        SyncLock s_LockObj
            s_RichTextBox.Font = [Font]
            ' The font is set before the text, so all of the text carries it.
            s_RichTextBox.Text = PlainText
            strRtf = s_RichTextBox.Rtf
        End SyncLock
        Return strRtf
    End Function

    Public Shared Function ConvertRTFToText(ByVal RTFText As String) As String
        Dim strText As String
        SyncLock s_LockObj
            ' Malformed RTF throws here, and SyncLock still releases the lock.
            s_RichTextBox.Rtf = RTFText
            strText = s_RichTextBox.Text
        End SyncLock
        Return strText
    End Function

End Class
