Option Strict On
Option Explicit On
Option Infer Off

Imports System.Globalization
Imports System.Drawing
Imports System.ComponentModel.Design
Imports System.ComponentModel.Design.Serialization

Namespace Converters
    ''' <summary>
    ''' This class extends System.Drawing.ColorConverter to provide additional useful functionality.
    ''' </summary>
    ''' <remarks>
    ''' This class supports:
    ''' 1. Conversions from color name OR Hex string to System.Drawing.Color. E.g., 
    ''' "BlanchedAlmond" or "#66FF99". Hex strings may be of the form RRGGBB or AARRGGBB.
    ''' 2. Appropriately padded output, in a variety alpha formats. E.g., "FF 00 00 FF" or
    ''' "990000". Standard .NET color names are maintained.
    ''' 
    ''' Example Use:<pre>
    ''' 
    ''' Public Sub ShowAllColors()
    '''    Debug.WriteLine("Standard color names")
    '''    For Each Name as String In [Enum].GetNames(GetType(KnownColor))
    '''        Debug.WriteLine(Name & " is " & ColorConverterEx.ConverttoHexString(CType([Enum].Parse(GetType(KnownColor), Name), KnownColor)))
    '''    Next
    ''' 
    '''    Debug.WriteLine("Hex pad names")
    '''    Dim i as integer
    '''    For i = 16777216 To 17825792
    '''        Debug.WriteLine(ColorConverterEx.ConverttoHexString(Color.FromArgb(i), ColorConverterEx.AlphaOption.ExcludeAlpha))
    '''    Next
    ''' End Sub
    ''' 
    ''' Public Sub ConvertAStringToColor(knownColorORHexString as string)
    '''     Dim ConvertedColor as Color
    ''' 
    '''     'Unsafely
    '''     ConvertedColor = ColorConverterEx.ConvertFromString(knownColorORHexString)
    ''' 
    '''     'In a bullet-proof way, where if the conversion fails, we auto-promote to
    '''     'black and continue.
    '''     ConvertedColor = ColorConverterEx.ConvertFromString(knownColorORHexString, Color.Black)
    ''' End Sub
    ''' </pre></remarks>
    Public Class ColorConverterEx
        Inherits ColorConverter

        ''' <summary>
        ''' A single shared base converter handles all name lookups from the shared methods.
        ''' </summary>
        Private Shared s_ColorConverter As New ColorConverter


        ''' <summary>
        ''' Describes the role played by the alpha channel when converting with ConvertToHexString().
        ''' </summary>
        ''' <remarks></remarks>
        Public Enum AlphaOption As Integer
            ''' <summary>
            ''' The alpha value is included and not modified.
            ''' </summary>
            IncludeAlpha = 0

            ''' <summary>
            ''' The alpha value is set to full (i.e., 255).
            ''' </summary>
            SetAlphaFull = 1

            ''' <summary>
            ''' The alpha value is removed and not used.
            ''' </summary>
            ExcludeAlpha = 2
        End Enum


#Region "Public Methods"

        ''' <summary>
        ''' This method converts from System.Drawing.Color to formatted hex string.
        ''' </summary>
        ''' <param name="Color">The color to convert</param>
        ''' <param name="AlphaOption">The ColorConverterEx.AlphaOption to use.</param>
        ''' <returns>The hex color string.</returns>
        ''' <remarks></remarks>
        ''' <seealso cref="ConvertToHexString(Color, Boolean)" />
        ''' <seealso cref="ConvertToHexString(Color, AlphaOption, Boolean)" />
        ''' <seealso cref="ConvertToHexString(Color)" />
        ''' <seealso cref="AlphaOption" />
        Public Overloads Shared Function ConvertToHexString(ByVal Color As Color, ByVal AlphaOption As AlphaOption) As String
            Return ConvertToHexString(Color, AlphaOption, True)
        End Function


        ''' <summary>
        ''' Converts from a System.Drawing.Color to a hex color string.
        ''' </summary>
        ''' <param name="Color">The color to convert.</param>
        ''' <param name="PadResult">True to pad the string with leading zeroes to six or eight places. False otherwise.</param>
        ''' <returns>The hex color string, like for red, "FFFF0000".</returns>
        ''' <remarks>The color to hex string conversion always includes the alpha channel. </remarks>
        ''' <seealso cref="ConvertToHexString(Color, AlphaOption)" />
        ''' <seealso cref="ConvertToHexString(Color, AlphaOption, Boolean)" />
        ''' <seealso cref="ConvertToHexString(Color)" />
        Public Overloads Shared Function ConvertToHexString(ByVal Color As Color, ByVal PadResult As Boolean) As String
            Return ConvertToHexString(Color, AlphaOption.IncludeAlpha, PadResult)
        End Function

        ''' <summary>
        ''' Converts from a System.Drawing.Color to a hex color string.
        ''' </summary>
        ''' <param name="Color">The color to convert.</param>
        ''' <returns>The hex color string, like for red, "FFFF0000".</returns>
        ''' <remarks>The color to hex string conversion always includes and pads the alpha channel. 
        ''' 
        ''' Example pad usage:
        ''' 
        ''' Debug.WriteLine(ColorConverterEx.ConverttoHexString(Color.Red, True))
        ''' </remarks>
        ''' <seealso cref="ConvertToHexString(Color, AlphaOption)" />
        ''' <seealso cref="ConvertToHexString(Color, AlphaOption, Boolean)" />
        ''' <seealso cref="ConvertToHexString(Color, Boolean)" />
        Public Overloads Shared Function ConvertToHexString(ByVal Color As Color) As String
            Return ConvertToHexString(Color, AlphaOption.IncludeAlpha, True)
        End Function


        ''' <summary>
        ''' Converts from a System.Drawing.Color to a hex color string.
        ''' </summary>
        ''' <param name="Color">The color to convert.</param>
        ''' <param name="AlphaOption">The ColorConverterEx.AlphaOption to use.</param>
        ''' <param name="PadResult">True to pad the string with leading zeroes to six or eight places. False otherwise.</param>
        ''' <returns>The hex color string.</returns>
        ''' <remarks></remarks>
        ''' <seealso cref="ConvertToHexString(Color)" />
        ''' <seealso cref="ConvertToHexString(Color, Boolean)" />
        ''' <seealso cref="ConvertToHexString(Color, AlphaOption)" />
        ''' <seealso cref="AlphaOption"/>
        Public Overloads Shared Function ConvertToHexString(ByVal Color As Color, ByVal AlphaOption As AlphaOption, ByVal PadResult As Boolean) As String
            Dim Result As Integer
            Dim Padding As Integer

            ' SetAlphaFull is tested after ExcludeAlpha, but each case is independent, so the
            ' order does not matter. Any value outside the three members throws.
            Select Case AlphaOption
                Case AlphaOption.IncludeAlpha
                    Padding = 8
                    Result = Color.ToArgb()
                Case AlphaOption.ExcludeAlpha
                    Padding = 6
                    ' Keeps only the RGB bytes: red with full alpha, &HFFFF0000, becomes &HFF0000,
                    ' which prints as "FF0000".
                    Result = Color.ToArgb() And &HFFFFFF
                Case AlphaOption.SetAlphaFull
                    Padding = 8
                    ' The literal &HFF000000 is the Integer -16777216, so the Or forces the top
                    ' byte to FF. Red at alpha 128 becomes "FFFF0000".
                    Result = Color.ToArgb() Or &HFF000000
                Case Else
                    Throw New ArgumentException("Invalid AlphaOption")
            End Select

            If Not PadResult Then
                Padding = 0
            End If

            ' Hex gives upper-case digits. A negative Integer, meaning alpha is 128 or more,
            ' prints as all eight digits. With PadResult False, the width of 0 leaves the text as
            ' it is: opaque blue unpadded with IncludeAlpha is "FF0000FF", while blue at alpha 0
            ' is just "FF".
            Return Hex(Result).PadLeft(Padding, "0"c)
        End Function


        ''' <summary>
        ''' Converts System.Drawing.Color-known color string to a System.Drawing.Color. 
        ''' </summary>
        ''' <param name="KnownColor">The known color string.</param>
        ''' <returns>The converted color.</returns>
        ''' <exception cref="FormatException">KnownColor is not a known color.</exception>
        ''' <remarks>
        ''' This function supports both System.BgbColor and System.HtmlColor color names. The function
        ''' also supports hexstrings padronized to the name syntax) of the form "#FF9900".
        ''' </remarks>
        ''' <seealso cref="ConvertFromHexString(String)" />
        ''' <seealso cref="ConvertFromString(String)" />
        ''' <seealso cref="ConvertFromString(String, Color)" />
        <DebuggerHidden()> _
       Public Shared Function ConvertFromKnownString(ByVal KnownColor As String) As Color
            ' This delegates to the base ColorConverter, so name lookup and any other formats it
            ' accepts are decided there.
            Dim o_Color As Object = s_ColorConverter.ConvertFromString(KnownColor)
            ' A null result is returned as the default Color value, not as an error.
            If o_Color Is Nothing Then Return Nothing
            Return CType(o_Color, Color)
        End Function

        ''' <summary>
        ''' Converts from a Html hex string to a System.Drawing.Color.
        ''' </summary>
        ''' <param name="HexString">The hex string to convert.</param>
        ''' <returns>The converted color.</returns>
        ''' <exception cref="System.FormatException">All exceptions are converted to format exceptions.</exception> 
        ''' <remarks>Accepts "fWwWwW" and "fWwWwWwW" where "W" is a hex digit and "f" can be empty.</remarks>
        ''' <seealso cref="ConvertFromKnownString(String)" />
        ''' <seealso cref="ConvertFromString(String)" />
        ''' <seealso cref="ConvertFromString(String, Color)" />
        <DebuggerHidden()> _
        Public Shared Function ConvertFromHexString(ByVal HexString As String) As Color
            Try
                ' One to six digits are read as RGB: they are left-padded with zeros and given
                ' full alpha, so "F90" becomes "FF000F90". Seven or eight characters are parsed as
                ' they stand, and with eight the first two digits are the alpha.
                Select Case HexString.Length
                    Case 1 To 6
                        HexString = "FF" & HexString.PadLeft(6, "0"c)
                    Case 7 To 8
                        'Do nothing
                    Case Else
                        Throw New FormatException()
                End Select
                ' HexNumber parsing accepts "FFFFFFFF" as -1, so an eight-digit value with a high
                ' alpha byte is still a valid argument for FromArgb. The text must not carry a "#"
                ' or "0x" prefix.
                Return Color.FromArgb(Int32.Parse(HexString, NumberStyles.HexNumber))
            Catch ex As NullReferenceException
                ' A null input fails on the Length check and is reported as a FormatException
                ' instead.
                Throw New FormatException("HexString cannot be null")
            Catch ex As FormatException
                ' For short input, HexString has already been padded at this point, so the message
                ' shows the padded form, for example "FF000XYZ" for "XYZ". An empty string takes
                ' the Case Else path and gets the zero-length message.
                Throw New FormatException(If(HexString.Length = 0, "HexString cannot be zero-length", [String].Format("HexString '{0}' was not in the correct format", HexString)))
            End Try
        End Function

        ''' <summary>
        ''' Converts a string to a System.Drawing.Color. The string may either be a hex
        ''' color string (which is auto-promoted to a valid color) or a known color
        ''' name. 
        ''' </summary>
        ''' <param name="text">The string that sould be converted.</param>
        ''' <param name="ColorIfUnknown">The color to use in case of convert failure.</param>
        ''' <returns>The System.Drawing.Color.</returns>
        ''' <remarks></remarks>
        ''' <seealso cref="ConvertFromKnownString(String)" />
        ''' <seealso cref="ConvertFromHexString(String)" />
        ''' <seealso cref="ConvertFromString(String)" />
        <DebuggerHidden()> _
        Public Shared Function ConvertFromString(ByVal text As String, ByVal ColorIfUnknown As Color) As Color
            Try
                Return ConvertFromString(text)
            Catch ex As Exception
                Return ColorIfUnknown
            End Try
        End Function

        ''' <summary>
        ''' Converts a string to a System.Drawing.Color. The string may either be a hex
        ''' color string (which is auto-promoted to a valid color) or a known color
        ''' name. 
        ''' </summary>
        ''' <param name="text">The string that sould be converted.</param>
        ''' <returns>The Color.</returns>
        ''' <exception cref="System.ArgumentException">Could not find a color based on the string.</exception> 
        ''' <remarks></remarks>
        ''' <seealso cref="ConvertFromKnownString(String)" />
        ''' <seealso cref="ConvertFromHexString(String)" />
        ''' <seealso cref="ConvertFromString(String, Color)" />
        <DebuggerHidden()> _
        Public Shared Function ConvertFromString(ByVal text As String) As Color
            Try
                ' Up to eight decimal digits are read as hex. Otherwise the name lookup runs
                ' first, and only a failed lookup falls through to ConvertFromHexString.
                If IsDecimalDigits(text) AndAlso text.Length <= 8 Then Return ConvertFromHexString(text)
                Return ConvertFromKnownString(text)
            Catch ex As Exception
                Try
                    Return ConvertFromHexString(text)
                Catch
                    ' Both original exceptions are dropped. The message carries only the input
                    ' text.
                    Throw New ArgumentException([String].Format("Cannot determine a color from the string '{0}'", text))
                End Try
            End Try
        End Function

        Private Shared Function IsDecimalDigits(ByVal text As String) As Boolean
            If String.IsNullOrEmpty(text) Then Return False
            For Each c As Char In text
                If c < "0"c OrElse c > "9"c Then Return False
            Next
            Return True
        End Function

#End Region
    End Class
End Namespace
