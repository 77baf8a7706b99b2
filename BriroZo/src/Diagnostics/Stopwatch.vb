' Extends the framework stopwatch with a description and a list of split times. Each split is the
' time between the previous split and the current one, measured from Elapsed ticks. MarkSplit
' records a split while running, and Stop records a final split. As a result the splits add up to
' the total at stop time. FormatResults and DisplayResults report the total and the splits, and
' they may only be called once the watch is stopped.
Option Strict On

Imports System.Diagnostics
Imports System.Diagnostics.CodeAnalysis
Imports System.Text

Namespace Diagnostics
Public Class Stopwatch : Inherits System.Diagnostics.Stopwatch

#Region "Declarations"

    Private _Description As String
    ''' <summary>
    ''' Split durations in the order they were taken; they are read back 1-based through
    ''' GetSplitTime.
    ''' </summary>
    Private _SplitTimes As New List(Of TimeSpan)
    ''' <summary>
    ''' Elapsed ticks at the last split, which is the start point of the next one.
    ''' </summary>
    Private _SplitStartTick As Long

#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()
        SetDescription(Nothing)
    End Sub

    Public Sub New(ByVal Description As String)
        MyBase.New()
        SetDescription(Description)
    End Sub

#End Region

#Region "Timer Control"

    <DebuggerHidden()> _
    Public Shadows Sub Start()
        ' A second Start is refused instead of being ignored, so a split run cannot be restarted
        ' by mistake.
        If IsRunning Then Throw New InvalidOperationException("The timer has already been started")
        MyBase.Start()
    End Sub

    <DebuggerHidden()> _
    Public Function MarkSplit(Optional ByVal [Stop] As Boolean = False) As TimeSpan
        ' With Stop True the final split comes from Stop, so it is not recorded twice.
        If [Stop] Then
            Me.Stop()
        Else
            If Not IsRunning Then Throw New InvalidOperationException("The timer is stopped")
            AddSplitTime()
        End If
        ' Returns the split just recorded, which is the last one in the list.
        Return GetSplitTime(_SplitTimes.Count)
    End Function

    <DebuggerHidden()> _
    Public Shadows Function [Stop]() As TimeSpan
        If Not IsRunning Then Throw New InvalidOperationException("The timer is already stopped")
        MyBase.Stop()
        ' Closes the last interval, for example splits at 100 ms and a stop at 250 ms give splits
        ' of 100 and 150 ms.
        AddSplitTime()
        Return Elapsed
    End Function

    <DebuggerHidden()> _
    Public Shadows Sub Reset()
        ' The Shadows members run only through this type, so a base-typed reference resets without
        ' clearing the splits.
        MyBase.Reset()
        _SplitTimes.Clear()
        _SplitStartTick = 0
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property SplitCount() As Long
        Get
            Return _SplitTimes.Count
        End Get
    End Property

    Public ReadOnly Property FormatResults(Optional ByVal ShowSplitTimes As Boolean = True, _
                                           Optional ByVal SplitTimeIndent As Integer = 4, _
                                           Optional ByVal LineBreakBeforeSplitTimes As Boolean = False _
                                           ) As String
        Get
            If Me.IsRunning() Then Throw New InvalidOperationException("You can not read the results while the timer is running")

            Dim s As New StringBuilder
            s.Append(String.Format("{0} Total: {1} ms", _Description, Me.Elapsed.TotalMilliseconds))
            ' A single split equals the total, so splits are listed only when there are two or
            ' more.
            If ShowSplitTimes AndAlso SplitCount > 1 Then
                If LineBreakBeforeSplitTimes Then s.Append(vbCrLf)
                For i As Integer = 1 To CInt(SplitCount)
                    s.Append(String.Format("{0}{1}Split Time {2}: {3} ms", vbCrLf, Space(SplitTimeIndent), i, GetSplitTime(i).TotalMilliseconds))
                Next
            End If
            Return s.ToString
        End Get
    End Property

#End Region

#Region "Methods"

    <SuppressMessage("Microsoft.Design", "CA1026:DefaultParametersShouldNotBeUsed")> _
    Public Sub DisplayResults(Optional ByVal ShowSplitTimes As Boolean = True, _
                               Optional ByVal SplitTimeIndent As Integer = 4, _
                               Optional ByVal LineBreakBeforeSplitTimes As Boolean = False)
        MsgBox(FormatResults(ShowSplitTimes, SplitTimeIndent, LineBreakBeforeSplitTimes), MsgBoxStyle.Information, _Description & " Results")
    End Sub

    Private Sub SetDescription(ByVal Value As String)
        If Value Is Nothing OrElse Value.Length = 0 Then
            _Description = "Stopwatch"
        Else
            _Description = Value
        End If
    End Sub

    Private Sub AddSplitTime()
        Dim CurrentTick As Long = Elapsed.Ticks
        ' Subtracting the previous mark turns cumulative ticks into an interval length.
        Dim SplitTime As New TimeSpan(CurrentTick - _SplitStartTick)
        _SplitTimes.Add(SplitTime)
        _SplitStartTick = CurrentTick
    End Sub

#Region "New Syntax"

    Public Shared Function StartNew(Optional ByVal Description As String = Nothing) As Stopwatch
        StartNew = New Stopwatch(Description)
        StartNew.Start()
    End Function

#End Region

    Public Function GetSplitTime(ByVal Split As Integer) As TimeSpan
        Try
            ' The split number is 1-based, and an out-of-range number surfaces as
            ' InvalidOperationException.
            Return _SplitTimes(Split - 1)
        Catch
            Throw New InvalidOperationException("There is no Split data for Split " & CStr(Split))
        End Try
    End Function

#End Region
End Class
End Namespace
