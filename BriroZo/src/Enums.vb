Option Strict On
Option Explicit On

Public Class Enums

	Private Sub New()
	End Sub

#Region "PUBLIC METHODS"

	' Returns whether e is actually defined
	Public Shared Function IsDefined(ByVal e As [Enum]) As Boolean
		Return [Enum].IsDefined(e.GetType, e)
	End Function

	''' <summary>
	''' Checks definition before exclusions and returns e unchanged so it can be used inline.
	''' Exclusions match only on the same enum type and value.
	''' </summary>
	Public Shared Function ValidateEnum(ByVal e As [Enum], ByVal ParamArray ExcludeValues() As [Enum]) As [Enum]

		' Make sure [e] is actually defined for type of [e]
		If Not IsDefined(e) Then Throw New Exceptions.EnumValueNotDefinedException(e)

		' Make sure [e] is not one of the excluded values
		For Each ExcludedValue As [Enum] In ExcludeValues
			If e.Equals(ExcludedValue) Then Throw New Exceptions.EnumValueNotAllowedException(e)
		Next

		Return e

	End Function

	Public Shared Function GetName(ByVal e As [Enum]) As String
		Return [Enum].GetName(e.GetType, e)
	End Function

#End Region

#Region "ENUMS"

	Public Enum LineFormatStyleEnum
		SingleLine = -1
		MultiLine = 0
	End Enum

	Public Enum DrawStateEnum
		[Last] = 0
		Normal = 1
		Hot = 2
		Pressed = 3
		Disabled = 4
	End Enum

	Public Enum TriStateEnum
		''' <summary>
		''' Matches the numeric value of True in VB, which is -1.
		''' </summary>
		[True] = -1
		[False] = 0
		Unknown = -2
	End Enum

	Public Enum TrueFalseUnknownEnum
		[True] = TriStateEnum.True
		[False] = TriStateEnum.False
		''' <summary>
		''' Unknown is 2 here but -2 in TriStateEnum, so the two do not convert into each other.
		''' </summary>
		Unknown = 2
	End Enum

	Public Enum TrueFalsePromptEnum
		[True] = TriStateEnum.True
		[False] = TriStateEnum.False
		Prompt = 2
	End Enum

#End Region

End Class
