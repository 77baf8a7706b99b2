' Shows a form modally: as a top-level window centred on screen with a taskbar button when there
' is no parent or active form, otherwise centred over that parent. EnhancedForm displays itself
' the same way and raises a cancellable event when it receives a system close command.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class Forms

	Private Sub New()
	End Sub

#Region "Public Shared Methods"

	Public Shared Function Display(ByVal F As Form) As DialogResult
		Return Display(F, Form.ActiveForm)
	End Function

	Public Shared Function Display(ByVal F As Form, ByVal ParentForm As Form) As DialogResult
		With F

			If ParentForm Is Nothing Then _
			 ParentForm = Form.ActiveForm

			If ParentForm Is Nothing Then
				' Display F as a top-level modal window
				.ShowInTaskbar = True
				.StartPosition = FormStartPosition.CenterScreen
				.ControlBox = True
				.MinimizeBox = True
				Return .ShowDialog
			Else
				' Display F as a modal dialog over ParentForm
				.ShowInTaskbar = False
				.StartPosition = FormStartPosition.CenterParent
				.MinimizeBox = False
				Return .ShowDialog(ParentForm)
			End If

		End With

	End Function

#End Region

	Public Class EnhancedForm : Inherits Form

#Region "Objects"

		Public Event CloseViaControlMenu(ByRef sender As Object, ByRef e As ComponentModel.CancelEventArgs)

#End Region

#Region "MSG PUMP"

		Protected Overridable Sub OnCloseViaControlMenu(ByRef e As ComponentModel.CancelEventArgs)
			RaiseEvent CloseViaControlMenu(Me, e)
		End Sub

		Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

			If m.Msg = &H112 Then

				' &H112 is WM_SYSCOMMAND and &HF060 is SC_CLOSE; the low four bits of WParam are
				' masked off because Windows uses them internally.
				If (CType(m.WParam, IntPtr).ToInt32 And &HFFF0) = &HF060 Then
					Dim tmpArgs As New ComponentModel.CancelEventArgs
					OnCloseViaControlMenu(tmpArgs)

					' Returning before MyBase.WndProc swallows the close command, so the form
					' stays open.
					If tmpArgs.Cancel Then
						m.Result = IntPtr.Zero
						Exit Sub
					End If
				End If

			End If

			MyBase.WndProc(m)

		End Sub

#End Region

		Protected Function Display(Optional ByVal ParentForm As Form = Nothing) As DialogResult
			Return Forms.Display(Me, ParentForm)
		End Function
	End Class

End Class
