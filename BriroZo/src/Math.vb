''' <summary>
''' Static parity checks on integers, with IsOdd defined as the negation of IsEven.
''' </summary>
Public Class Math
	Private Sub New()
	End Sub

	Public Shared Function IsEven(ByVal Value As Integer) As Boolean
		' For -3, Mod gives -1 rather than 1, so comparing with 0 keeps negatives correct.
		Return ((Value Mod 2) = 0)
	End Function

	Public Shared Function IsOdd(ByVal Value As Integer) As Boolean
		Return (Not (IsEven(Value)))
	End Function
End Class
