' Finds the index of the first array element whose string form equals a given string, and returns
' -1 when none matches. The two-argument overload ignores case.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms

Public Class Arrays

	Private Sub New()
	End Sub

#Region "Public Shared Methods"

	Public Shared Function IndexOfString(ByVal Array As System.Array, ByVal Value As String) As Integer
		Return IndexOfString(Array, Value, True)
	End Function

	Public Shared Function IndexOfString(ByVal Array As System.Array, ByVal Value As String, ByVal IgnoreCase As Boolean) As Integer
		If IgnoreCase Then
			For Idx As Integer = 0 To Array.Length - 1
				If Array(Idx).ToString.ToLower = Value.ToLower Then Return Idx
			Next
		Else
			For Idx As Integer = 0 To Array.Length - 1
				' CompareMethod.Binary overrides this file's Option Compare Text, so this branch
				' matches case exactly.
				If StrComp(CStr(Array(Idx)), Value, CompareMethod.Binary) = 0 Then Return Idx
			Next
		End If
		Return -1
	End Function

#End Region

End Class
