Option Strict On
Option Explicit On
Option Infer Off

Imports System.Text

Namespace Converters
    ''' <summary>
    ''' Provides simple, charset-safe primitives for working with integers, text, and binary data. This class is not localized.
    ''' Conversion from text to integer and vice versa supports all eight bits, though conversion from text to character supports
    ''' only ANSI character sets.
    ''' </summary>
    ''' <remarks>
    ''' Example use:<pre>
    ''' 
    ''' Dim Transmitter as new SomeSerialPortClass
    ''' Transmitter.OutBuffer = BinaryConverter.ANSIBinStringToString("0100 1000 0110 0101 0110 1100 0110 1100 0110 1111 0010 0000 0101 0111 1110 1111 0111 0010 0110 1100 0110 0100")
    ''' 
    ''' </pre></remarks>
    Public NotInheritable Class BinaryConverter
        ''' <summary>
        ''' The private constructor prevents instances, so only the shared members are usable.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Translates the binary string to an integer.
        ''' </summary>
        ''' <param name="BinString">The binary number to convert. May include spaces.</param>
        ''' <returns>The converted number as an integer</returns>
        ''' <exception cref="ArgumentException">Invalid character in BinString</exception>
        ''' <remarks>
        ''' <list type="bullet">
        '''     <item>Can contain spaces in the BinString for visual appeal.</item>
        '''     <item>Only '0', '1' and ' ' are acceptable</item>
        ''' </list>
        ''' </remarks>
        Public Shared Function BinStringToInteger(ByVal BinString As String) As Integer
            Dim i As Integer = 0 'Index of the current digit
            Dim retVal As Integer = 0 'The accumulated decimal value
            Dim c As Char

            ' The string is scanned from the rightmost character, and the bit weight advances only
            ' on digits. Spaces therefore never shift a value: "10 1" gives 4 + 1 = 5. An empty
            ' string returns 0.
            For c_index As Integer = BinString.Length - 1 To 0 Step -1
                c = BinString.Chars(c_index)
                Select Case c
                    Case "0"c
                        i += 1
                    Case "1"c
                        ' Math.Pow returns a Double, and CInt converts it back with an overflow
                        ' check. A 1 at the 32nd digit from the right would need 2^31, so it
                        ' throws an OverflowException.
                        retVal = CInt(retVal + System.Math.Pow(2, i))
                        i += 1
                    Case " "c
                        'Do nothing
                    Case Else
                        Throw New ArgumentException("Invalid character in BinSTring")
                End Select
            Next

            Return retVal
        End Function

        ''' <summary>
        ''' Converts a single binary character code into a single ANSI character (see remarks).
        ''' </summary>
        ''' <param name="BinString">The binary number to convert. May include spaces.</param>
        ''' <returns>The converted character.</returns>
        ''' <exception cref="ArgumentException">Invalid BinString: BinString converts to an int less than 0 or greater than 255.</exception>
        ''' <remarks>
        ''' This method accepts 8-bit binary strings to support all ANSI character sets
        ''' without fear of invalid codings. However, it will convert only to system default 
        ''' and OEM ANSI character sets. WARNING: This function will not detect invalid
        ''' character codes. For instance, in the U.S. OEM character set, 255 represents a 
        ''' blank character. Be sure to know what character set you are using so as to produce
        ''' a valid character.
        ''' Can contain spaces in the BinString for visual appeal.
        ''' </remarks>
        Public Shared Function ANSICharBinStringToChar(ByVal BinString As String) As Char
            Dim BinInt As Integer = BinStringToInteger(BinString)

            ' The result only ever grows from 0, so this check can only fail for values above 255,
            ' which need nine or more significant digits.
            If BinInt < 0 OrElse BinInt > 255 Then
                Throw New ArgumentException("Invalid BinString")
            End If

            ' Chr maps codes 128 to 255 through the system's current ANSI code page, so the same
            ' bits can give different characters on different machines.
            Return Chr(BinInt)
        End Function

        ''' <summary>
        ''' Converts a binary string, where every byte represents one character code, into the corresponding text string. Uses only system default and OEM ANSI character sets.
        ''' </summary>
        ''' <param name="BinString">The binary number to convert. May include spaces.</param>
        ''' <returns>The converted number as a string.</returns>
        ''' <exception cref="ArgumentException">Invalid character in BinString</exception>
        ''' <remarks>
        '''     WARNING: This function will not detect invalid
        '''     character codes. For instance, in the U.S. OEM character set, 255 represents a 
        '''     blank character. Be sure to know what character set you are using so as to produce
        '''     a valid character.
        '''     Can contain spaces in the BinString for visual appeal.
        ''' </remarks>
        Public Shared Function ANSIBinStringToString(ByVal BinString As String) As String
            Dim i As Integer = 0
            Dim bit_string As String = String.Empty
            Dim c As Char

            Dim Result As New StringBuilder()

            ' The scan runs left to right, and every eight digits form one character, wherever the
            ' spaces fall. "0100 1000" and "01001000" give the same result.
            For c_index As Integer = 0 To BinString.Length - 1
                c = BinString.Chars(c_index)
                Select Case c
                    Case "0"c, "1"c
                        bit_string = bit_string + CStr(c)
                        i += 1
                    Case " "c
                        'Do nothing
                    Case Else
                        Throw New ArgumentException("Invalid character in BinString")
                End Select

                'Batch every byte in order to produce a character
                If i = 8 Then
                    Result.Append(ANSICharBinStringToChar(bit_string))
                    i = 0
                    bit_string = String.Empty
                End If
            Next

            If i <> 0 Then
                Throw New ArgumentException("Incomplete byte in BinString")
            End If

            Return Result.ToString()
        End Function
    End Class
End Namespace
