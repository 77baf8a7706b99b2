' Component that runs user code on a new thread by raising events there. Start creates the thread,
' which raises ThreadWorker and then ThreadCompleted; if either handler throws, ThreadException is
' raised with the caught exception instead. Handlers therefore run on the worker thread, not on
' the caller's thread. Join and Abort forward to the thread from the latest Start, so Start must
' be called first.
Option Compare Text
Imports System.Threading
Namespace Threading
<System.ComponentModel.DefaultEvent("ThreadWorker")> _
Public Class ThreadManager
    Inherits System.ComponentModel.Component

#Region " Events "

    Public Event ThreadWorker As ThreadWorkerEventHandler
    Public Event ThreadCompleted As ThreadCompletedEventHandler
    Public Event ThreadException As ThreadExceptionEventHandler

    Protected Overridable Sub OnThreadWorker(ByVal e As EventArgs)
        RaiseEvent ThreadWorker(Me, e)
    End Sub

    Protected Overridable Sub OnThreadCompleted(ByVal e As EventArgs)
        RaiseEvent ThreadCompleted(Me, e)
    End Sub

    Protected Overridable Sub OnThreadException(ByVal e As ExceptionEventArgs)
        RaiseEvent ThreadException(Me, e)
    End Sub

#End Region

    Private _Thread As Thread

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
        ' Defaults to a background thread, which does not keep the process alive once the
        ' foreground threads end.
        Start(True)
    End Sub

    Public Sub Start(ByVal IsBackground As Boolean)
        ' Each call creates a new thread and replaces _Thread, so Join and Abort act only on the
        ' most recent one.
        _Thread = New Thread(AddressOf ThreadStart)
        With _Thread
            .IsBackground = IsBackground
            .Start()
        End With
    End Sub

    Private Sub ThreadStart()
        Try
            OnThreadWorker(EventArgs.Empty)
            ' Raised only when the ThreadWorker handlers return without throwing.
            OnThreadCompleted(EventArgs.Empty)
        Catch ex As Exception
            OnThreadException(New ExceptionEventArgs(ex))
        End Try
    End Sub

    Public Class ExceptionEventArgs
        Inherits EventArgs
        Public ReadOnly Exception As Exception
        Public Sub New(ByVal Exception As Exception)
            MyBase.New()
            Me.Exception = Exception
        End Sub
    End Class

    Public Delegate Sub ThreadWorkerEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub ThreadCompletedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub ThreadExceptionEventHandler(ByVal sender As Object, ByVal e As ExceptionEventArgs)

End Class
End Namespace
