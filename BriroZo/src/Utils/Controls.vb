' Walks up the Parent chain from the control's parent, never testing the control itself, and
' returns the nearest ancestor that is or derives from T, or Nothing if none.
Option Compare Text
Namespace Utils
Public Class Controls

#Region " Constructors "

    Private Sub New()
    End Sub

#End Region

#Region " FindFirstParentOfType(Of T As {Class, Control}) "

    Public Shared Function FindFirstParentOfType(Of T As Control)(ByVal C As Control) As T
        Dim P As Control = C.Parent
        While P IsNot Nothing
            If TypeOf P Is T OrElse P.GetType.IsSubclassOf(GetType(T)) Then
                Return CType(P, T)
            Else
                P = P.Parent
            End If
        End While
        Return Nothing
    End Function

#End Region

End Class
End Namespace
