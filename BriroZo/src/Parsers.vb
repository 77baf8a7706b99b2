' Static helpers that turn text into nullable numbers. They return Nothing instead of throwing
' when the text is Nothing, is not a valid number, overflows the type, or falls outside an
' optional inclusive range. Each one-argument overload forwards to the ranged overload with both
' bounds set to Nothing, which means no limit. Parsing uses the standard .NET Parse methods and
' therefore the current culture.
Option Compare Text
Public NotInheritable Class Parsers

    Private Sub New()
    End Sub

    Public Shared Function ParseNullableInteger(ByVal s As String) As Integer?
        Return ParseNullableInteger(s, CType(Nothing, Integer?), CType(Nothing, Integer?))
    End Function

    Public Shared Function ParseNullableInteger(ByVal s As String, ByVal Max As Integer?, ByVal Min As Integer?) As Integer?
        Try
            Dim i As Integer = Integer.Parse(s)
            ' Bounds are inclusive: with Max 10 and Min 0, "10" returns 10 but "11" returns
            ' Nothing.
            If (Max.HasValue AndAlso i > Max.Value) OrElse (Min.HasValue AndAlso i < Min.Value) Then Return Nothing
            Return i
        Catch
        End Try
    End Function

    Public Shared Function ParseNullableLong(ByVal s As String) As Long?
        Return ParseNullableLong(s, CType(Nothing, Long?), CType(Nothing, Long?))
    End Function

    Public Shared Function ParseNullableLong(ByVal s As String, ByVal Max As Long?, ByVal Min As Long?) As Long?
        Try
            Dim i As Long = Long.Parse(s)
            If (Max.HasValue AndAlso i > Max.Value) OrElse (Min.HasValue AndAlso i < Min.Value) Then Return Nothing
            Return i
        Catch
        End Try
    End Function

    Public Shared Function ParseNullableSingle(ByVal s As String) As Single?
        Return ParseNullableSingle(s, CType(Nothing, Single?), CType(Nothing, Single?))
    End Function

    ''' <summary>
    ''' Bounds here are in Min, Max order, while the Integer, Long and Double overloads take Max,
    ''' Min; for example ParseNullableSingle("5", 0, 10) returns 5.
    ''' </summary>
    Public Shared Function ParseNullableSingle(ByVal s As String, ByVal Min As Single?, ByVal Max As Single?) As Single?
        Try
            Dim i As Single = Single.Parse(s)
            If (Max.HasValue AndAlso i > Max.Value) OrElse (Min.HasValue AndAlso i < Min.Value) Then Return Nothing
            Return i
        Catch
        End Try
    End Function

    Public Shared Function ParseNullableDouble(ByVal s As String) As Double?
        Return ParseNullableDouble(s, CType(Nothing, Double?), CType(Nothing, Double?))
    End Function

    Public Shared Function ParseNullableDouble(ByVal s As String, ByVal Max As Double?, ByVal Min As Double?) As Double?
        Try
            Dim i As Double = Double.Parse(s)
            If (Max.HasValue AndAlso i > Max.Value) OrElse (Min.HasValue AndAlso i < Min.Value) Then Return Nothing
            Return i
        Catch
        End Try
    End Function

End Class
