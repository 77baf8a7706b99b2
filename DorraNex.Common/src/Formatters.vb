''' <summary>
''' Turns distances, date-times and phone numbers into display strings. The distance unit names and
''' number pattern are public shared fields, so changing them alters every later call that uses
''' them. The suffix-free distance overload hands off to the suffixed one when the default suffix is
''' asked for.
''' </summary>
Public NotInheritable Class Formatters

#Region " Constructors "
  Private Sub New()
    MyBase.New()
  End Sub
#End Region

#Region " Public Methods "
  Public Shared DistanceUnitsSingle As String = "Mile"
  Public Shared DistanceUnitsPlural As String = "Miles"
  Public Shared DistanceFormatString As String = "#,0"
  Public Shared Function FormatDistance(ByVal [Distance] As Nullable(Of Single), _
                                    Optional ByVal [UseDefaultSuffix] As Boolean = False, _
                                    Optional ByVal [NullValue] As String = Nothing) As String
    ' With UseDefaultSuffix the shared unit names are used. Otherwise only the number is returned,
    ' for example 1234.4 as "1,234".
    If UseDefaultSuffix = True Then
      Return FormatDistance([Distance], Formatters.DistanceUnitsSingle, Formatters.DistanceUnitsPlural, [NullValue])
    Else
      Select Case True
        Case Not [Distance].HasValue
          Return [NullValue]
        Case Else
          Return Format([Distance].Value, DistanceFormatString)
      End Select
    End If
  End Function
  Public Shared Function FormatDistance(ByVal [Distance] As Nullable(Of Single), _
                                    ByVal [DistanceUnitsSingle] As String, _
                                    Optional ByVal [DistanceUnitsPlural] As String = Nothing, _
                                    Optional ByVal [NullValue] As String = Nothing) As String
    ' With no plural given, the single unit name is used for every count.
    If [DistanceUnitsPlural] Is Nothing Then [DistanceUnitsPlural] = [DistanceUnitsSingle]
    Select Case True
      Case Not [Distance].HasValue
        Return [NullValue]
      ' The singular is chosen only when the unrounded value equals 1. "#,0" groups thousands and
      ' shows no decimals, so 2500 gives "2,500 Miles".
      Case [Distance].Value = 1
        Return String.Format("{0} {1}", Format([Distance].Value, DistanceFormatString), [DistanceUnitsSingle])
      Case Else
        Return String.Format("{0} {1}", Format([Distance].Value, DistanceFormatString), [DistanceUnitsPlural])
    End Select
  End Function
  ''' <summary>
  ''' In the default pattern, \a\t writes the literal word "at" between the date and the time.
  ''' </summary>
  Public Shared Function FormatShortDateTime(ByVal [DateTime] As DateTime, _
                                         Optional ByVal [FormatString] As String = "MMM. d, yyyy \a\t h:mm tt") _
                                         As String
    Return Format([DateTime], FormatString)
  End Function
  ''' <summary>
  ''' A North American number typed in any form: 10 digits give "(555) 123-4567", 7 digits
  ''' "123-4567"; other text is returned trimmed, as typed.
  ''' </summary>
  Public Shared Function PhoneNumber(ByVal [Text] As String) As String
    ' Null input gives an empty string, not the trimmed text.
    If [Text] Is Nothing Then Return String.Empty
    ' Every non-digit is dropped before counting, so a leading country code such as "+1 555 123
    ' 4567" yields 11 digits and is returned as typed.
    Dim Digits As String = New String([Text].Where(AddressOf Char.IsDigit).ToArray())
    Select Case Digits.Length
      Case 10
        Return String.Format("({0}) {1}-{2}", Digits.Substring(0, 3), Digits.Substring(3, 3), Digits.Substring(6))
      Case 7
        Return String.Format("{0}-{1}", Digits.Substring(0, 3), Digits.Substring(3))
      Case Else
        Return [Text].Trim
    End Select
  End Function
#End Region
End Class
