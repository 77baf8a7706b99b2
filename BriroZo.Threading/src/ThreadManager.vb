' Runs event handlers on a new thread and reports how they ended through events. Start creates and
' launches the thread, which raises ThreadWorker, then ThreadCompleted if the handlers return
' normally, or ThreadException carrying whatever was thrown. Join and Abort act on the thread from
' the latest Start, so they need Start to have been called first.
Imports System.Threading
Imports System.ComponentModel

<DefaultEvent("ThreadWorker")> _
Public Class ThreadManager
    Inherits System.ComponentModel.Component

    Public Event ThreadWorker(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ThreadCompleted(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ThreadException(ByVal sender As Object, ByVal e As ExceptionEventArgs)

    ''' <summary>
    ''' Replaced on every Start call and Nothing until the first one.
    ''' </summary>
    Private _Thread As Thread

    Protected Overridable Sub OnThreadWorker(ByVal e As EventArgs)
        RaiseEvent ThreadWorker(Me, e)
    End Sub

    Protected Overridable Sub OnThreadCompleted(ByVal e As EventArgs)
        RaiseEvent ThreadCompleted(Me, e)
    End Sub

    Protected Overridable Sub OnThreadException(ByVal e As ExceptionEventArgs)
        RaiseEvent ThreadException(Me, e)
    End Sub

    Public Sub Join()
        _Thread.Join()
    End Sub

    Public Function Join(ByVal millisecondsTimeout As Integer) As Boolean
        Return _Thread.Join(millisecondsTimeout)
    End Function

    Public Function Join(ByVal Timeout As TimeSpan) As Boolean
        Return _Thread.Join(Timeout)
    End Function

    Public Sub Abort()
        _Thread.Abort()
    End Sub
    Public Sub Abort(ByVal stateInfo As Object)
        _Thread.Abort(stateInfo)
    End Sub

    Public Sub Start()
        ' Defaults to a background thread, which does not keep the process running.
        Start(True)
    End Sub
    Public Sub Start(ByVal IsBackground As Boolean)
        _Thread = New Thread(New ThreadStart(AddressOf ThreadStart))
        With _Thread
            .IsBackground = IsBackground
            .Start()
        End With
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so all three events are raised there, not on the thread that
    ''' called Start.
    ''' </summary>
    Private Sub ThreadStart()
        Try
            Me.OnThreadWorker(System.EventArgs.Empty)
            ' If a ThreadCompleted handler throws, the Catch raises ThreadException after
            ' completion was already reported.
            Me.OnThreadCompleted(EventArgs.Empty)
        Catch exception As Exception
            Me.OnThreadException(New ExceptionEventArgs(exception))
        End Try
    End Sub

    Public Class ExceptionEventArgs
        Inherits System.EventArgs
        Public ReadOnly Exception As Exception
        Public Sub New(ByVal Exception As Exception)
            Me.Exception = Exception
        End Sub
    End Class

End Class
