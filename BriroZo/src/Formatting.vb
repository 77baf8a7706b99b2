' Builds display text by joining address parts into one string, writing integers as Roman numerals
' and normalizing strings. FormatAddress first passes each part through FormatStringValue, so
' Nothing becomes an empty string and surrounding whitespace is trimmed before lengths are tested.
' The shorter FormatStringValue overloads fill in defaults and defer to the three-argument
' version.
Imports System.Text

Public Class Formatting

    Private Const DefaultTrim As Boolean = True
    Private Const DefaultReturnIfNothing As String = ""

    Public Shared Function FormatAddress(ByVal Street As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal LineFormatStyle As Enums.LineFormatStyle) As String
        Dim sb As StringBuilder
        Dim hasCity, hasState, hasStreet As Boolean
        Dim singleLine As Boolean = (LineFormatStyle = Enums.LineFormatStyle.SingleLine)

        Street = FormatStringValue(Street)
        City = FormatStringValue(City)
        State = FormatStringValue(State)
        Zip = FormatStringValue(Zip)

        hasStreet = Street.Length > 0
        hasCity = City.Length > 0
        hasState = State.Length > 0

        ' Only SingleLine changes the layout; MultiLine and FourLines both put the zip on its own
        ' line.
        Dim separator As String = CStr(IIf(singleLine, Space(2), vbCrLf))

        sb = New StringBuilder(Street)
        If hasCity Then
            sb.AppendFormat("{0}{1}", IIf(hasStreet, vbCrLf, String.Empty), City)
        End If
        If hasState Then
            sb.AppendFormat("{0}{1}", IIf(hasStreet OrElse hasCity, ", ", String.Empty), State)
        End If
        If Zip.Length > 0 Then
            sb.AppendFormat("{0}{1}", IIf(hasStreet OrElse hasCity OrElse hasState, separator, String.Empty), Zip)
        End If

        ' With street "1 Main", city "Town", state "ST" and zip "12345", single line first builds
        ' "1 Main", a line break, then "Town, ST  12345", and the break becomes ", " to give "1
        ' Main, Town, ST  12345".
        If singleLine Then
            Return sb.ToString().Replace(vbCrLf, ", ")
        End If
        Return sb.ToString()
    End Function

    Public Shared Function FormatIntAsRoman(ByVal Value As Integer) As String
        ' Static arrays are built once and stay paired by index, largest value first.
        Static values() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
        Static numerals() As String = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}
        Dim sb As StringBuilder
        Dim i As Integer

        sb = New StringBuilder()
        ' A greedy pass from the largest value turns 1994 into M, CM, XC and IV, giving MCMXCIV;
        ' zero or a negative value returns an empty string.
        For i = 0 To values.Length - 1
            While Value >= values(i)
                sb.Append(numerals(i))
                Value -= values(i)
            End While
        Next
        Return sb.ToString()
    End Function

    Public Shared Function FormatStringValue(ByVal Value As String) As String
        Return FormatStringValue(Value, DefaultTrim, DefaultReturnIfNothing)
    End Function

    Public Shared Function FormatStringValue(ByVal Value As String, ByVal Trim As Boolean) As String
        Return FormatStringValue(Value, Trim, DefaultReturnIfNothing)
    End Function

    Public Shared Function FormatStringValue(ByVal Value As String, ByVal ReturnIfNothing As String) As String
        Return FormatStringValue(Value, DefaultTrim, ReturnIfNothing)
    End Function

    Public Shared Function FormatStringValue(ByVal Value As String, ByVal Trim As Boolean, ByVal ReturnIfNothing As String) As String
        ' Nothing returns ReturnIfNothing as given, without trimming it.
        If Value Is Nothing Then
            Return ReturnIfNothing
        End If
        If Trim Then
            Return Value.Trim()
        End If
        Return Value
    End Function

End Class
