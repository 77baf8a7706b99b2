' Checks enum values against their declared members: ValidateEnum throws when a value is not
' declared or appears in the excluded list, and otherwise returns it unchanged so it can be used
' inline.
Imports BriroZo.Exceptions

Namespace Utils
Public Class Enums
    Public Shared Function IsDefined(ByVal e As [Enum]) As Boolean
        Return [Enum].IsDefined(e.GetType, e)

    End Function

    Public Shared Function ValidateEnum(ByVal e As [Enum], ByVal ParamArray ExcludeValues() As [Enum]) As [Enum]
        ' Enum.IsDefined only knows declared members, so a combination of flags with no member of
        ' its own fails here.
        If Not IsDefined(e) Then
            Throw New EnumValueNotDefinedException(e)

        Else
            For Each x As [Enum] In ExcludeValues
                If e.Equals(x) Then
                    Throw New EnumValueNotAllowedException(e)

                End If

            Next

            Return e
        End If

    End Function

    Public Shared Function GetName(ByVal e As [Enum]) As String
        Return [Enum].GetName(e.GetType, e)

    End Function

End Class

End Namespace
