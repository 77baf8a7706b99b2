' Shows an information message box saying a feature is coming soon or not yet active, followed by
' a blank line and the caller's message.
Option Strict On
Option Explicit On

Public Class Debug

	Private Sub New()
	End Sub


#Region "Public Shared Methods"

	Public Shared Sub CS(ByVal Message As String)
		MsgBox("This feature is coming soon:" & vbNewLine & vbNewLine & Message, _
		MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Coming Soon")
	End Sub

	Public Shared Sub NA(ByVal Message As String)
		MsgBox("This feature is not yet active:" & vbNewLine & vbNewLine & Message, _
		MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Feature not yet active")
	End Sub

#End Region


End Class
