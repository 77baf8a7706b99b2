Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
'''   Provides an InputBoxEx function not unlike <see cref="InputBox">InputBox</see> that
'''   accepts a <i>DefaultValue</i> parameter; instead raises an Exception
'''   if the user cancels input.
''' </summary>
''' <remarks>Created to eliminate VB6-isms from code, but can save a line when needing to
''' set one's own default value. :)</remarks>
Public Class InputBoxEx
    Private Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

''' <summary>
'''   Displays an InputBox to the user.
''' </summary>
''' <param name="Title">The title of the InputBox</param>
''' <param name="Prompt">The prompt, or instructions for the user</param>
''' <param name="DefaultValue">The default value for the input</param>
''' <returns>The user's input</returns>
''' <remarks>If the user cancels the input, an Exception is raised</remarks>
Public Shared Function Display(ByVal Title As String, ByVal Prompt As String, ByVal DefaultValue As String) As String
' A new dialog is built on every call.
Using IBX As New InputBoxEx()
With IBX
.Text = Title
.lblPrompt.Text = Prompt
.tbValue.Text = DefaultValue
End With
' Esc and the Cancel button both return Cancel through CancelButton. With no active
' form, the dialog has no owner.
If (IBX.ShowDialog(Form.ActiveForm) = DialogResult.Cancel) Then
Throw (New Exception("Dialog was cancelled"))
Else
' Surrounding whitespace is removed, so all-space input returns an empty string.
Return (IBX.tbValue.Text.Trim())
End If
End Using
End Function
End Class
