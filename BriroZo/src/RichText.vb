Imports System.Threading
Imports System.Windows.Forms
Imports TXTextControl

''' <summary>
''' Both workers are shared by all callers; each call locks the worker it edits for the whole
''' edit.
''' </summary>
Public Class RichText
	Private Sub New()
	End Sub

	''' <summary>
	''' Wrapper class for the RichTextBox (since under Win2k, only
	''' one instance may be instantiated).
	''' </summary>
	''' <remarks></remarks>
	Private Shared RichTextBox_Worker As RichTextBox

	''' <summary>
	'''  Static initialization of external worker objects
	''' </summary>
	''' <remarks></remarks>
	Shared Sub New()
		' The box gets no window handle: Rtf, Text and the selection work without one, and with one
		' Mono scrolls the window to each selection, which from a thread other than the one running
		' the message loop (FastPrint's print thread) waits for ever on an X event that loop takes.
		RichTextBox_Worker = New RichTextBox()
		TXTextControl_Worker = New TXTextControl.TextControl()
		TXTextControl_Worker.CreateControl()
	End Sub

	Public Shared Function Trim(ByVal RichText As String) As String
		Try
			Monitor.Enter(RichTextBox_Worker)

			With RichTextBox_Worker
				Try
					' Input that is not valid RTF is loaded as plain text.
					.Rtf = RichText
				Catch
					.Text = RichText
				End Try

				' Whitespace-only input returns an empty string rather than RTF.
				If (.Text.Trim().Length = 0) Then Return (String.Empty)

				Dim chars() As Char = (.Text.ToCharArray())
				Dim i As Integer
				Dim spaces As Integer = 0

				' Counts only tab, CR, LF and space; other whitespace characters are kept.
				For i = chars.Length - 1 To 0 Step -1
					If (-1 = Array.IndexOf(Utils.Text.CharacterClasses.WhitespaceChars, chars(i))) Then Exit For
					spaces += 1
				Next
				' In a single-line If, both statements after Then are conditional.
				If (spaces > 0) Then .Select(.Text.Length - spaces, spaces) : .SelectedText = String.Empty

				spaces = 0
				For i = 0 To chars.Length - 1
					If (-1 = Array.IndexOf(Utils.Text.CharacterClasses.WhitespaceChars, chars(i))) Then Exit For
					spaces += 1
				Next
				If (spaces > 0) Then .Select(0, spaces) : .SelectedText = String.Empty

				Return (.Rtf)
			End With
		Catch ex As Exception
			' On any failure the raw input is returned with only String.Trim applied, and
			' Finally still releases the lock.
			Return (RichText.Trim())
		Finally
			Monitor.Exit(RichTextBox_Worker)
		End Try
	End Function

	''' <summary>
	''' Wrapper class for TXTextControl.TextControl (since it is much more
	''' forgiving than the RichTextBox control).
	''' </summary>
	''' <remarks></remarks>
	Private Shared TXTextControl_Worker As TXTextControl.TextControl

	''' <summary>
	''' Align the text in <param>RichText</param> in a constant RTF format,
	''' losing all attributes.  HorizontalAlignment defaults to centering (Justify)
	''' the text, and is only intended to center a short text block that is already
	''' in display format.
	''' </summary>
	''' <param name="RichText">Text to be aligned</param>
	''' <param name="Alignment">Horizontal alignment to use</param>
	''' <param name="AutoTrim">If true, removes leading and trailing whitespace from the
	'''  RichText.</param>
	''' <returns>Formatted text</returns>
	''' <remarks>This function will not handle large (&gt;4k) text blocks</remarks>
	Public Shared Function SimpleAlign(ByVal RichText As String, Optional ByVal Alignment As TXTextControl.HorizontalAlignment = TXTextControl.HorizontalAlignment.Justify, Optional ByVal AutoTrim As Boolean = True)
		Dim OutputText As String = String.Empty

		Monitor.Enter(TXTextControl_Worker)

		With TXTextControl_Worker
			Try
				' Non-RTF input falls back to plain text.
				.Load(RichText, StringStreamType.RichTextFormat)
			Catch ex As Exception
				.Text = RichText
			End Try

			' With AutoTrim off, whitespace-only input is still aligned and returned.
			If (AutoTrim AndAlso .Text.Trim().Length = 0) Then Monitor.Exit(TXTextControl_Worker) : Return (String.Empty)

			.SelectAll()
			.ParagraphFormat.Alignment = Alignment
			.Save(OutputText, StringStreamType.RichTextFormat)
		End With

		Monitor.Exit(TXTextControl_Worker)

		' Trim takes the RichTextBox worker's lock, not this one, so it runs after this lock
		' is released.
		If (AutoTrim) Then OutputText = Trim(OutputText)

		Return (OutputText)
	End Function

	''' <summary>
	''' Format the text in <param>RichText</param> in a constant RTF format.
	''' HorizontalAlignment defaults to centering (Justify) the text, and is
	''' only intended to center a short text block that is already
	''' in display format.
	''' </summary>
	''' <param name="RichText">Text to be formatted</param>
	''' <param name="Alignment">Horizontal alignment to use</param>
	''' <param name="AutoTrim">If true, removes leading and trailing whitespace from the
	'''  RichText.</param>
	''' <returns>Formatted text</returns>
	''' <remarks>This function will not handle large (&gt;4k) text blocks</remarks>
	Public Shared Function SimpleFormat(ByVal RichText As String, ByVal TargetFont As Font, _
		Optional ByVal Alignment As TXTextControl.HorizontalAlignment = TXTextControl.HorizontalAlignment.Justify, _
		Optional ByVal AutoTrim As Boolean = True _
	) As String
		Dim OutputText As String = String.Empty

		Monitor.Enter(TXTextControl_Worker)

		With TXTextControl_Worker
			Try
				.Load(RichText, StringStreamType.RichTextFormat)
			Catch ex As Exception
				.Text = RichText
			End Try

			If (AutoTrim AndAlso .Text.Trim().Length = 0) Then Monitor.Exit(TXTextControl_Worker) : Return (String.Empty)

			.SelectAll()
			With .Selection
				' Only name, size, bold, italic and underline are copied from TargetFont. Any
				' underline becomes word underline.
				.FontName = TargetFont.Name
				' FontSize is in twips, 20 per point: 10.5 pt gives 210. CInt rounds to the
				' nearest whole twip.
				.FontSize = CInt(TargetFont.Size * 20)
				.Bold = TargetFont.Bold
				.Italic = TargetFont.Italic
				If (TargetFont.Underline) Then
					.Underline = FontUnderlineStyle.Words
				Else
					.Underline = FontUnderlineStyle.None
				End If
			End With

			.ParagraphFormat.Alignment = Alignment
			.Save(OutputText, StringStreamType.RichTextFormat)
		End With

		Monitor.Exit(TXTextControl_Worker)

		If (AutoTrim) Then OutputText = Trim(OutputText)

		Return (OutputText)
	End Function

	''' <summary>
	''' Format the text in <param>RichText</param> in a constant RTF format.
	''' HorizontalAlignment defaults to right-aligning the text, and is
	''' only intended to align a short text block that is already
	''' in display format.
	''' </summary>
	''' <param name="RichText">Text to be formatted</param>
	''' <param name="Alignment">Horizontal alignment to use</param>
	''' <param name="AutoTrim">If true, removes leading and trailing whitespace from the
	'''  RichText.</param>
	''' <returns>Formatted text</returns>
	''' <remarks>This function will not handle large (&gt;4k) text blocks</remarks>
	Public Shared Function SimpleFormat(ByVal RichText As String, ByVal FontFamily As String, ByVal FontSizeInPoints As Single, _
		Optional ByVal Alignment As TXTextControl.HorizontalAlignment = TXTextControl.HorizontalAlignment.Right, _
		Optional ByVal AutoTrim As Boolean = True _
	) As String
		Dim OutputText As String = String.Empty

		Monitor.Enter(TXTextControl_Worker)

		With TXTextControl_Worker
			Try
				.Load(RichText, StringStreamType.RichTextFormat)
			Catch ex As Exception
				.Text = RichText
			End Try

			If (AutoTrim AndAlso .Text.Trim().Length = 0) Then Monitor.Exit(TXTextControl_Worker) : Return (String.Empty)

			.SelectAll()
			With .Selection
				.FontName = FontFamily
				' Same twip conversion: 12 pt gives 240. Bold, italic and underline are not
				' touched here.
				.FontSize = CInt(FontSizeInPoints * 20)
			End With

			.ParagraphFormat.Alignment = Alignment
			.Save(OutputText, StringStreamType.RichTextFormat)
		End With

		Monitor.Exit(TXTextControl_Worker)

		If (AutoTrim) Then OutputText = Trim(OutputText)

		Return (OutputText)
	End Function
End Class
