' String helpers: joining a StringCollection into CRLF-separated text and splitting text back into
' trimmed, non-empty lines, fixed character sets chosen by enum, a builder that stacks trimmed
' non-empty values on separate lines, and string repetition. The join and split are not exact
' inverses, since splitting trims each line and drops blank ones.
Option Explicit On

Imports System.Collections.Specialized
Imports System.Text

Public Class Text
	Private Sub New()
	End Sub

	''' <summary>
	''' Places each StringCollection item into a block of text separated
	''' by newline values
	''' </summary>
	''' <param name="StringCollection"></param>
	Public Shared Function StringCollectionToTextBlock(ByVal StringCollection As StringCollection) As String
		Dim sb As New StringBuilder()

		Dim str As String
		For Each str In StringCollection
			' The separator depends on the builder's length, not the item position, so leading
			' empty items add nothing: {"", "a"} yields "a" with no leading CRLF.
			sb.Append(IIf(sb.Length > 0, vbCrLf, "") & str)
		Next

		Return (sb.ToString())
	End Function

	''' <summary>
	''' Returns StringCollection with each item containing a line from the StringBlock
	''' </summary>
	''' <param name="StringBlock"></param>
	''' <returns></returns>
	Public Shared Function TextBlockToStringCollection(ByVal StringBlock As String) As StringCollection
		' Splits on CR only; the LF of each CRLF stays at the start of the next part and is
		' removed by the Trim below, along with blank lines.
		Dim strParts() As String = StringBlock.Split(New Char() {vbCr})
		Dim sc As New StringCollection()

		Dim part As String
		For Each part In strParts
			part = part.Trim()
			If (part.Length > 0) Then sc.Add(part)
		Next

		Return sc
	End Function

	Public Class CharacterClasses
		Private Sub New()
		End Sub

		Public Enum CharClassEnum
			WhitespaceChars
			NumericChars
			AlphaLowerChars
			AlphaUpperChars
			AlphaChars
			AlphaNumericChars
		End Enum

		Public Shared ReadOnly WhitespaceChars() As Char = New Char() {ChrW(9), ChrW(13), ChrW(10), ChrW(32)}
		''' <summary>
		''' Includes the decimal point and the signs, so this set describes numeric text, not just
		''' digits.
		''' </summary>
		Public Shared ReadOnly NumericChars() As Char = ("1234567890.+-").ToCharArray()
		Public Shared ReadOnly AlphaLowerChars() As Char = ("abcdefghijklmnopqrstuvwxyz").ToCharArray()
		Public Shared ReadOnly AlphaUpperChars() As Char = ("ABCDEFGHIJKLMNOPQRSTUVWXYZ").ToCharArray()
		''' <summary>
		''' The combined sets are built from the fields above them; shared fields initialize in
		''' textual order, so these must stay declared after the ones they read.
		''' </summary>
		Public Shared ReadOnly AlphaChars() As Char = (New String(AlphaLowerChars) & New String(AlphaUpperChars))
		Public Shared ReadOnly AlphaNumericChars() As Char = (New String(AlphaChars) & New String(NumericChars))

		Public Shared Function GetCharsByClass(ByVal CharClass As CharClassEnum) As Char()
			Enums.ValidateEnum(CharClass)

			' Case Else covers WhitespaceChars, the only member not listed.
			Select Case (CharClass)
				Case CharClassEnum.AlphaChars : Return (AlphaChars)
				Case CharClassEnum.AlphaLowerChars : Return (AlphaLowerChars)
				Case CharClassEnum.AlphaNumericChars : Return (AlphaNumericChars)
				Case CharClassEnum.AlphaUpperChars : Return (AlphaUpperChars)
				Case CharClassEnum.NumericChars : Return (NumericChars)
				Case Else : Return (WhitespaceChars)
			End Select
		End Function
	End Class

	Public Class StringStacker
		Private sbThis As New StringBuilder()

		''' <summary>
		''' Joins values on separate lines, skipping any that trim to empty: Stack(" a ", "", "b")
		''' gives "a", CRLF, "b".
		''' </summary>
		Public Shared Function Stack(ByVal ParamArray Values() As String) As String
			Dim ss As New StringStacker("")
			Dim value As String

			For Each value In Values
				ss.AddString(value, "")
			Next

			Return (ss.ToString())
		End Function

		Public Sub New(ByVal ParamArray Values() As String)
			AddString(Values)
		End Sub

		''' <summary>
		''' Each value is trimmed and skipped if empty; a Nothing value throws at Trim. The result
		''' is the new builder length, boxed as Object.
		''' </summary>
		Public Function AddString(ByVal ParamArray Values() As String) As Object
			Dim value As String
			For Each value In Values
				value = value.Trim()

				If (value.Length > 0) Then
					With sbThis
						' CRLF goes only between entries, never before the first.
						If (.Length > 0) Then .Append(vbCrLf)
						.Append(value)
					End With
				End If
			Next

			Return (sbThis.Length)
		End Function

		Public Function AddStringWithLabel(ByVal Text As String, ByVal Prefix As String) As Integer
			Return (AddStringWithLabel(Text, Prefix, ""))
		End Function

		''' <summary>
		''' Prefix and Suffix are added only when Text trims to non-empty, and are not trimmed
		''' themselves: (" 5 ", "Qty: ", "") appends "Qty: 5".
		''' </summary>
		Public Function AddStringWithLabel(ByVal Text As String, ByVal Prefix As String, ByVal Suffix As String) As Integer
			Text = Text.Trim()

			With sbThis
				If (Text.Length > 0) Then
					If (.Length > 0) Then .Append(vbCrLf)
					.Append(Prefix & Text & Suffix)
				End If

				Return (.Length)
			End With
		End Function

		Public Overrides Function ToString() As String
			Return (sbThis.ToString())
		End Function

		Public Sub Reset()
			' Replaces the builder rather than clearing it, so later additions start with no
			' leading CRLF.
			sbThis = New StringBuilder()
		End Sub
	End Class

	''' <summary>
	''' Capacity is preset to the final length: ("ab", 3) gives "ababab", and a count of 0 gives an
	''' empty string. A negative count gives a negative capacity, which the StringBuilder
	''' constructor rejects.
	''' </summary>
	Public Shared Function RepeatStr(ByVal StringToRepeat As String, ByVal RepeatCount As Integer) As Object
		Dim sb As New StringBuilder(StringToRepeat.Length * RepeatCount)

		With sb
			Dim iRepeat As Integer
			For iRepeat = 1 To (RepeatCount)
				.Append(StringToRepeat)
			Next
		End With

		Return (sb.ToString())
	End Function
End Class
