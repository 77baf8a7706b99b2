' String helpers: joining and splitting line blocks, measuring wrapped text on one cached
' Graphics, keeping or removing characters by explicit set or by character class, and repeating a
' string. The character-class overloads look their arrays up through the nested CharacterClasses,
' and StringStacker builds a CrLf-separated block one trimmed value at a time, skipping empties.
Option Explicit On
Option Infer Off
Imports System.Text
Imports BriroZo.Utils.Text
Namespace Utils
Public Class Text
#Region "Private Variables"

    ''' <summary>
    ''' Created lazily by CalcReqTextSize on a 1x1 bitmap and then reused by all calls; its PageUnit
    ''' is reset each call.
    ''' </summary>
    Private Shared ComputationGraphic As System.Drawing.Graphics

#End Region
#Region "Private Constructor"

    Private Sub New()
    End Sub

#End Region
#Region "Public Functions"

#Region "Filling Lists"

    ''' <summary>
    ''' A newline is added only once the builder already holds text, so leading empty strings add no
    ''' separator: {"", "a"} gives "a", while {"a", ""} gives "a" plus a trailing newline.
    ''' </summary>
    Public Shared Function StringCollectionToTextBlock(ByVal StringCollection As Specialized.StringCollection) As String

        Dim CurLine As String
        Dim FinalOutput As New StringBuilder

        For Each CurLine In StringCollection
            FinalOutput.Append( _
                IIf(FinalOutput.Length <> 0, ControlChars.NewLine, String.Empty) & _
                CurLine _
            )
        Next

        Return FinalOutput.ToString

    End Function


    ''' <summary>
    ''' Splits on Cr alone; the Lf that follows each Cr in CrLf text is removed by Trim, and lines
    ''' that trim to empty are dropped, so "a" CrLf CrLf "b" gives {"a", "b"}.
    ''' </summary>
    Public Shared Function TextBlockToStringCollection(ByVal StringBlock As String) As Specialized.StringCollection
        Dim Chopped() As String = StringBlock.Split(ControlChars.Cr)
        Dim Output As New Specialized.StringCollection
        Dim CurLine As String

        For Each CurLine In Chopped
            CurLine = CurLine.Trim
            If CurLine.Length <> 0 Then
                Output.Add(CurLine)
            End If
        Next

        Return Output

    End Function

#End Region

    Public Shared Function MakeStringArray(ByVal ParamArray Values() As String) As String()
        Return Values
    End Function

#Region "Measurement"

    Public Shared Function CalcReqTextSize(ByVal Text As String, ByVal Font As Drawing.Font, ByVal Width As Double, Optional ByVal Units As Drawing.GraphicsUnit = Drawing.GraphicsUnit.Pixel) As SizeF
        If ComputationGraphic Is Nothing Then ComputationGraphic = Drawing.Graphics.FromImage(New Drawing.Bitmap(1, 1))
        ComputationGraphic.PageUnit = Units
        ' For inches the layout width is turned into pixels with DpiX and the measured size
        ' divided back by DpiX and DpiY; at 96 dpi a Width of 2 becomes 192 pixels. CInt rounds
        ' Width first, so 2.5 rounds to 2.
        If Units = Drawing.GraphicsUnit.Inch Then
            ' Mono's MeasureString measures in pixels whatever the PageUnit, so inches are measured as pixels.
            ComputationGraphic.PageUnit = Drawing.GraphicsUnit.Pixel
            Dim Size As SizeF = ComputationGraphic.MeasureString(Text, Font, CInt(CInt(Width) * ComputationGraphic.DpiX))
            Return New SizeF(Size.Width / ComputationGraphic.DpiX, Size.Height / ComputationGraphic.DpiY)
        End If
        Return ComputationGraphic.MeasureString(Text, Font, CInt(Width))
    End Function

#End Region
#Region "Characters and Character Classes"

    Public Shared Function StripChars(ByVal Text As String, ByVal CharsToStrip As String) As String
        Return StripChars(Text, CharsToStrip.ToCharArray)
    End Function

    ''' <summary>
    ''' Each character is kept only if it is absent from CharsToStrip; an empty set returns Text
    ''' unchanged.
    ''' </summary>
    Public Shared Function StripChars(ByVal Text As String, ByVal CharsToStrip() As Char) As String

        Dim CurChar As Char
        Dim Output As New StringBuilder

        For i As Integer = 0 To Text.Length - 1
            CurChar = Text.Chars(i)
            If Array.IndexOf(CharsToStrip, CurChar) < 0 Then
                Output.Append(CurChar)
            End If
        Next

        Return Output.ToString

    End Function

    ''' <summary>
    ''' The class's characters are passed as the set to remove, so characters of CharClassToAllow
    ''' are the ones taken out.
    ''' </summary>
    Public Shared Function StripChars(ByVal Text As String, ByVal CharClassToAllow As BriroZo.Enums.CharClassEnum) As String
        Return StripChars(Text, Utils.Text.CharacterClasses.GetCharsByClass(CharClassToAllow))
    End Function

#End Region
    Public Shared Function FilterChars(ByVal Text As String, ByVal CharsToAllow As String) As String
        Return FilterChars(Text, CharsToAllow.ToCharArray)
    End Function

    ''' <summary>
    ''' The inverse of StripChars: only characters found in CharsToAllow survive, in their original
    ''' order.
    ''' </summary>
    Public Shared Function FilterChars(ByVal Text As String, ByVal CharsToAllow() As Char) As String
        Dim CurChar As Char
        Dim Output As New StringBuilder

        For i As Integer = 0 To Text.Length - 1
            CurChar = Text.Chars(i)
            If Array.IndexOf(CharsToAllow, CurChar) >= 0 Then
                Output.Append(CurChar)
            End If
        Next

        Return Output.ToString

    End Function
#Region "Mapping Character Classes"

    ''' <summary>
    ''' Keeps the characters of the given class and drops the rest.
    ''' </summary>
    Public Shared Function FilterChars(ByVal s As String, ByVal CharClassToStrip As BriroZo.Enums.CharClassEnum)
        Return FilterChars(s, CharacterClasses.GetCharsByClass(CharClassToStrip))
    End Function

#End Region
#Region "Repeating!?"

    Public Shared Function RepeatStr(ByVal StringToRepeat As String, ByVal RepeatCount As Integer) As String

        ' Capacity is set up front to the final length; a count of 0 returns an empty string, and
        ' a negative count gives a negative capacity, which StringBuilder rejects with an
        ' exception.
        Dim Output As New System.Text.StringBuilder(StringToRepeat.Length * RepeatCount)

        With Output
            For i As Integer = 1 To RepeatCount
                .Append(StringToRepeat)
            Next
        End With

        Return Output.ToString

    End Function

#End Region

    Public Class CharacterClasses
        Private Sub New()
        End Sub

#Region "Public Static Variables"
        Public Shared ReadOnly WhitespaceChars() As Char = New Char() {ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, " "c}
        ''' <summary>
        ''' Sign and decimal point count as numeric here, so "-1.5+" passes a numeric filter whole.
        ''' </summary>
        Public Shared ReadOnly NumericChars() As Char = "1234567890.+-".ToCharArray
        Public Shared ReadOnly AlphaLowerChars() As Char = "abcdefghijklmnopqrstuvwxyz".ToCharArray
        Public Shared ReadOnly AlphaUpperChars() As Char = "ABCDEFGHIJKLMNOPQRSTUVWXYZ".ToCharArray
        Public Shared ReadOnly AlphaChars() As Char = CType(String.Concat(New String(AlphaLowerChars), New String(AlphaUpperChars)), Char())
        ''' <summary>
        ''' Lower, upper, then numeric characters: 26 + 26 + 13 = 65 characters.
        ''' </summary>
        Public Shared ReadOnly AlphaNumericChars() As Char = CType(String.Concat(New String(AlphaChars), New String(NumericChars)), Char())
#End Region
#Region "GetCharsByClass"
        ''' <summary>
        ''' Retrieves a character array for the specified character class
        ''' </summary>
        ''' <param name="CharClass">The character class to retrieve.</param>
        ''' <returns>An array of characters corresponding to [CharClass]. By default, this is the Whitespace characters.</returns>
        ''' <remarks>Whitespace is tab, carriage return, linefeed and space</remarks>
        Public Shared Function GetCharsByClass(ByVal CharClass As BriroZo.Enums.CharClassEnum) As Char()
            Enums.ValidateEnum(CharClass)
            ' Any value not matched above falls to WhitespaceChars. The arrays returned are the
            ' shared fields themselves, so changing an element changes it for every later caller.
            Select Case CharClass
                Case BriroZo.Enums.CharClassEnum.AlphaChars : Return AlphaChars
                Case BriroZo.Enums.CharClassEnum.AlphaLowerChars : Return AlphaLowerChars
                Case BriroZo.Enums.CharClassEnum.AlphaNumericChars : Return AlphaNumericChars
                Case BriroZo.Enums.CharClassEnum.AlphaUpperChars : Return AlphaUpperChars
                Case BriroZo.Enums.CharClassEnum.NumericChars : Return NumericChars
                Case Else : Return WhitespaceChars
            End Select
        End Function
#End Region

    End Class

#End Region

    ' From the old top-level class Text (Text.vb, out of the build), whose callers use it.
	''' <summary>
	''' Joins trimmed values with vbCrLf and skips any that trim to empty. A null value throws.
	''' </summary>
	Public Class StringStacker
		''' <summary>
		''' Holds the whole accumulated block; Reset replaces it with a fresh builder.
		''' </summary>
		Private sbThis As New StringBuilder()

		Public Shared Function Stack(ByVal ParamArray Values() As String) As String
			' Seeding with "" adds nothing, since empty values are skipped; Stack(" a ", "", "b")
			' gives "a" CrLf "b".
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
		''' Each value is trimmed and appended only if non-empty, with CrLf before it when text
		''' already exists; returns the new length.
		''' </summary>
		Public Function AddString(ByVal ParamArray Values() As String) As Object
			Dim value As String
			For Each value In Values
				value = value.Trim()

				If (value.Length > 0) Then
					With sbThis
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
		''' Only Text is trimmed and tested for emptiness; Prefix and Suffix are appended as given,
		''' so a blank Text adds no label at all.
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
			sbThis = New StringBuilder()
		End Sub
	End Class
End Class
End Namespace
