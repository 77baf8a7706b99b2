' Shows a status message while a report is generated and lets other threads update it. [Set] uses
' Invoke to run the matching SetWorker overload on the form's own thread. If Invoke throws
' InvalidOperationException, it sets the text directly instead. Cancel asks for confirmation and
' then raises Cancelled, but the dialog itself stays open.
Imports System.Windows.Forms

Namespace Forms
Public Class StatusDialog
	Inherits System.Windows.Forms.Form
  Public Event Cancelled(ByVal sender As Object, ByVal e As System.EventArgs)

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
    InitializeComponent()

		'Add any initialization after the InitializeComponent() call
    btnCancel.DialogResult = DialogResult.None
    SetWorkerADelegate = AddressOf SetWorker
    SetWorkerBDelegate = AddressOf SetWorker

  End Sub

	Public Property StatusText() As String
		Get
			Return Me.lblStatusMessage.Text
		End Get
		Set(ByVal Value As String)
			lblStatusMessage.Text = Value
			' Refresh paints at once and DoEvents handles pending messages, so the new text shows
			' even while this thread is busy with report work.
			Me.Refresh()
      Application.DoEvents()
		End Set
	End Property

  Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Dim Message As String = "Are you sure you want to cancel generation of the report?"

    If MsgBox( _
     Message, _
     MsgBoxStyle.Question Or MsgBoxStyle.YesNo, _
     "Cancel report?") = MsgBoxResult.Yes Then
      OnCancelled(System.EventArgs.Empty)
    End If
  End Sub

  Private Sub HideButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideButton.Click
    Me.WindowState = FormWindowState.Minimized
  End Sub

  Public Overloads Sub Show()
    MyBase.Show()
    MyBase.Refresh()
  End Sub

  Protected Overridable Sub OnCancelled(ByVal e As EventArgs)
    RaiseEvent Cancelled(Me, e)
  End Sub

  Public Delegate Sub SetWorkerADelegateType(ByVal StatusText As String)
  Private SetWorkerADelegate As SetWorkerADelegateType
  Public Delegate Sub SetWorkerBDelegateType(ByVal Caption As String, ByVal StatusText As String)
  Private SetWorkerBDelegate As SetWorkerBDelegateType
  ''' <summary>
  ''' Invoke blocks until SetWorker has run on the thread that owns the form. It throws
  ''' InvalidOperationException when it cannot marshal, for example before the window handle exists;
  ''' the text is then set on the calling thread.
  ''' </summary>
  Public Overloads Sub [Set](ByVal StatusText As String)
    Try
      Me.Invoke(SetWorkerADelegate, New Object() {StatusText})
    Catch ex As InvalidOperationException
      SetWorker(StatusText)
    End Try
  End Sub
  Public Overloads Sub [Set](ByVal Caption As String, ByVal StatusText As String)
    Try
      Me.Invoke(SetWorkerBDelegate, New Object() {Caption, StatusText})
    Catch ex As InvalidOperationException
      SetWorker(Caption, StatusText)
    End Try
  End Sub
  Private Overloads Sub SetWorker(ByVal StatusText As String)
    Me.StatusText = StatusText
  End Sub
  Private Overloads Sub SetWorker(ByVal Caption As String, ByVal StatusText As String)
    Me.Text = Caption
    Me.StatusText = StatusText
  End Sub

End Class
End Namespace
