' Shows an indeterminate progress dialog with a message and an optional Cancel button. A timer
' started on load keeps stepping the bar, wrapping back to Minimum at Maximum. Pressing Cancel
' stops the timer and raises CancelRequested but does not close the form, so closing is left to
' the handler. The timer is also stopped when the form closes.
Option Compare Text

Namespace Forms

Public Class UpdateProgressDialog

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Only this constructor turns cancelling on. The parameterless one leaves the button at its
    ''' designer state.
    ''' </summary>
    Public Sub New(ByVal Msg As String)

        InitializeComponent()

        Message = Msg
        CanCancel = True

    End Sub

    Public Event CancelRequested As EventHandler

    Protected Overridable Sub OnCancelRequested()

        RaiseEvent CancelRequested(Me, EventArgs.Empty)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        tmrProgress.Stop()
        OnCancelRequested()

    End Sub

    Public Property Message() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal value As String)
            lblMessage.Text = value
        End Set
    End Property

    Public Property CanCancel() As Boolean
        Get
            Return btnCancel.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnCancel.Enabled = value
            ' The cursor shows a wait cursor only while cancelling is not offered.
            Me.Cursor = IIf(value, Cursors.Default, Cursors.WaitCursor)
        End Set
    End Property

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        MyBase.OnLoad(e)

        tmrProgress.Start()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        MyBase.OnClosing(e)

        tmrProgress.Stop()

    End Sub

    Private Sub tmrProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgress.Tick

        ' For example, with Minimum 0 and Maximum 100, a tick at 100 resets the bar to 0. Any
        ' other tick advances it by Step.
        If prgStatus.Value = prgStatus.Maximum Then prgStatus.Value = prgStatus.Minimum Else prgStatus.PerformStep()

    End Sub

End Class

End Namespace
