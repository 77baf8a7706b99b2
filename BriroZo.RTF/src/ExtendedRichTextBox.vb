Option Compare Text

Imports System
Imports System.Windows.Forms

Public Class ExtendedRichTextBox

    ' 1088 = WM_USER + 64, the rich edit paste-special message
    Const EM_PASTESPECIAL As Integer = 1088

    Private Pasting As Boolean 'Prevents recursion due to accessing clipboard, which may trigger another paste.

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Gets the data from the clipboard as RTF and inserts its text into the RichTextBox.
    ''' </summary>
    Protected Overridable Sub DoPaste()
        ' Set before touching the clipboard so that any paste message raised while this runs is
        ' swallowed by WndProc instead of re-entering DoPaste.
        Pasting = True

        Dim objDataObj As IDataObject = Clipboard.GetDataObject ' Get data object from clipboard.
        If objDataObj Is Nothing Then                           ' If invalid data in clipboard ...
            Pasting = False
            Exit Sub
        End If
        ' Only RTF is read; the second argument lets the clipboard convert other formats to RTF,
        ' and when no RTF is available nothing is inserted.
        If objDataObj.GetDataPresent(DataFormats.Rtf, True) Then
            Dim strPasteData As String = objDataObj.GetData(DataFormats.Rtf, True)  ' Get data in native (RTF)format, if avaliable.
            Dim strTempData As String = RTFProcessor.RemoveImages(strPasteData)     ' Strip blocks containing only images and embedded objects.
            strTempData = RTFProcessor.ForceSingleFont(strTempData, Font)           ' Do not allow different fonts/sizes in the same textbox.

            Dim strPasteText As String = ForceText(strTempData)  ' Converts the RTF text to plain text.
            ' Worked out before Text is replaced. For example, with the caret at 5 and pasted text
            ' "abc", the caret ends at 8.
            Dim intNewSelectionStart As Integer = SelectionStart + strPasteText.Length

            ' The pasted text goes in at SelectionStart and no selected text is removed.
            Text = Text.Insert(SelectionStart, strPasteText)
            SelectionStart = intNewSelectionStart
            ScrollToCaret()
        End If

        Pasting = False
    End Sub

    ''' <summary>
    ''' Checks for keystrokes (form of WParam) to paste text from the clipboard.
    ''' </summary>
    ''' <param name="WParam">Holds which key was clicked in its low-order word.</param>
    Private Function IsPasteKeyStrokes(ByVal WParam As IntPtr) As Boolean
        ' For key-down messages WParam carries the virtual-key code, which matches the Keys
        ' values.
        Dim key As Keys = CType(WParam.ToInt32(), Keys)  ' Convert WParam into the key object just pressed.

        ' ModifierKeys must equal the modifier exactly, so Ctrl+Shift+V or Shift+Ctrl+Insert do
        ' not count as a paste.
        Dim ctrlV As Boolean = (key = Keys.V) And (Control.ModifierKeys = Keys.Control)        ' Checks for a paste from the clipboard.
        Dim shiftIns As Boolean = (key = Keys.Insert) And (Control.ModifierKeys = Keys.Shift)  ' Checks for a paste from the clipboard.

        If (ctrlV = False And shiftIns = False) Then                                           ' If neither ctrl+V nor shift+ins was clicked ...
            Return False                                                                       ' Not a paste.
        Else
            Return True
        End If
    End Function ' IsPasteKeyStrokes

    ''' <summary>
    ''' Converts RTF text with font properties embedded in curly braces
    '''   (ie. fonts in font table) to plain text.  Creates a temporary control to do the conversion.
    ''' </summary>
    Private Function ForceText(ByVal RTFInput As String)
        Dim strPlainText As String = String.Empty
        Dim ocxTempRichTextBox As New ExtendedRichTextBox()
        Try
            ' Creates the window handle so the Rtf and Text properties can be set and read.
            ocxTempRichTextBox.CreateControl()                   ' Make control available
            ocxTempRichTextBox.Font = Font
            ocxTempRichTextBox.Rtf = RTFInput                    ' Forces text to be loaded despite font embedded in curly braces.
            strPlainText = ocxTempRichTextBox.Text
        Finally
            ' Runs even when setting Rtf throws on malformed input, so the temporary window is
            ' always released.
            ocxTempRichTextBox.Dispose()
            ocxTempRichTextBox = Nothing
        End Try

        Return strPlainText
    End Function ' ForceText

    ''' <summary>
    ''' Handles paste event on control.
    ''' </summary>
    ''' <param name="m">A reference to the current window message (Message instance).</param>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Select Case m.Msg
            Case 256, 260                                        ' WM_KEYDOWN, WM_SYSKEYDOWN
                If IsPasteKeyStrokes(m.WParam) Then
                    If Not Pasting Then
                        DoPaste()                                ' Gets the text from the clipboard as RTF and outputs it.
                    End If
                    ' MyBase.WndProc is not called, so the built-in paste never runs, even while
                    ' Pasting is set.
                    m.Result = IntPtr.Zero                       ' Sets 32 bit value to zero; nothing; sets Message instance to zero to ignore it.
                Else
                    MyBase.WndProc(m)                            ' Process data the normal way.
                End If
            ' Both messages are taken over in the same way as the paste keys.
            Case EM_PASTESPECIAL, 770                            ' 770 = WM_PASTE
                If Not Pasting Then
                    DoPaste()                                    ' Gets the text from the clipboard as RTF and outputs it.
                End If
                m.Result = IntPtr.Zero                           ' Sets 32 bit value to zero; nothing; sets Message instance to zero to ignore it.
            Case Else
                MyBase.WndProc(m)                                ' Process data the normal way.
        End Select

    End Sub ' WndProc

End Class
