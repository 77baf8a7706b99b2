' Reads and writes four values in a parent item's data row, under column names chosen at
' construction: start date, completion date, completed flag and use-time flag. It also formats
' them as text. Getters fall back to defaults when a column cannot be converted, and setters write
' the value and then call the parent's Save(False). Duration and FormattedString are computed from
' the other properties, and Option Strict Off lets row values and the IIf result convert
' implicitly.
Option Compare Text
Option Strict Off

Imports System.Text
Imports DorraNex.Common.Interfaces

Namespace Objects
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
Public Class DateRange
    ''' <summary>
    ''' The parent supplies both the row these columns live in and the Save that persists them.
    ''' </summary>
    Public ReadOnly ParentItem As IDataRowItem
    Protected ReadOnly DateStartedField As String
    Protected ReadOnly DateCompletedField As String
    Protected ReadOnly IsCompletedField As String
    Protected ReadOnly UseTimeField As String
    ''' <summary>
    ''' Captured when this object is created. Both date getters fall back to it, so a range with
    ''' neither date set has equal start and completion and a zero Duration.
    ''' </summary>
    Private DateInstantiated As Date = Now
    Public Sub New(ByVal ParentItem As IDataRowItem, _
                   Optional ByVal DateStartedField As String = "date_started", _
                   Optional ByVal DateCompletedField As String = "date_completed", _
                   Optional ByVal IsCompletedField As String = "is_completed", _
                   Optional ByVal UseTimeField As String = "use_times")
        Me.ParentItem = ParentItem
        Me.DateStartedField = DateStartedField
        Me.DateCompletedField = DateCompletedField
        Me.IsCompletedField = IsCompletedField
        Me.UseTimeField = UseTimeField
    End Sub

    Public Property DateStarted() As Date
        Get
            Try
                Return CDate(ParentItem.DataRow(DateStartedField))
            Catch
                Return DateInstantiated
            End Try
        End Get
        Set(ByVal value As Date)
            With ParentItem
                .DataRow(DateStartedField) = value
                .Save(False)
            End With
        End Set
    End Property

    Public Property DateCompleted() As Date
        Get
            Try
                Return CDate(ParentItem.DataRow(DateCompletedField))
            Catch
                Return DateInstantiated
            End Try
        End Get
        Set(ByVal Value As Date)
            With ParentItem
                .DataRow(DateCompletedField) = Value
                ' Nothing for a Date is its default value, 1/1/0001 at midnight. Setting that
                ' value also clears the completed flag.
                If Value = Nothing Then .DataRow(IsCompletedField) = False
                .Save(False)
            End With
        End Set
    End Property

    Public Property Duration() As TimeSpan
        Get
            ' Computed from the two getters: a start of 9:00 and a completion of 11:30 on the same
            ' day give 2:30.
            Return (DateCompleted.Subtract(DateStarted))
        End Get
        Set(ByVal Value As TimeSpan)
            ' Moves the completion date instead of the start. DateCompleted's setter already
            ' saves, so this saves a second time.
            DateCompleted = DateStarted.Add(Value)
            ParentItem.Save(False)
        End Set
    End Property

    Public Property IsCompleted() As Boolean
        Get
            Try
                Return CBool(ParentItem.DataRow(IsCompletedField))
            Catch
                ' Nothing converts to False for a Boolean, so an empty or unconvertible column
                ' reads as not completed.
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As Boolean)
            With ParentItem
                .DataRow(IsCompletedField) = Value
                .Save(False)
            End With
        End Set
    End Property

    Public Property UseTime() As Boolean
        Get
            Try
                Return CBool(ParentItem.DataRow(UseTimeField))
            Catch
                ' An empty or unconvertible column reads as True, so times are shown by default.
                Return True
            End Try
        End Get
        Set(ByVal Value As Boolean)
            With ParentItem
                .DataRow(UseTimeField) = Value
                .Save(False)
            End With
        End Set
    End Property

    Public Overloads Sub CopyFrom(ByVal DateRangeToCopy As DateRange)
        'Copy the info...
        With ParentItem
            If DateRangeToCopy Is Nothing Then
                ' Passing Nothing writes empty strings to all four columns, and the getters then
                ' return their fallbacks.
                .DataRow(DateStartedField) = ""
                .DataRow(DateCompletedField) = ""
                .DataRow(IsCompletedField) = ""
                .DataRow(UseTimeField) = ""
            Else
                ' Values are read through the source's getters, so any fallback there, such as the
                ' source's own creation time, is stored here as a real value.
                .DataRow(DateStartedField) = DateRangeToCopy.DateStarted
                .DataRow(DateCompletedField) = DateRangeToCopy.DateCompleted
                .DataRow(IsCompletedField) = DateRangeToCopy.IsCompleted
                .DataRow(UseTimeField) = DateRangeToCopy.UseTime
            End If
            'and save the changes...
            .Save(False)
        End With
    End Sub


    Default Public ReadOnly Property FormattedString(ByVal LineFormat As BriroZo.Enums.LineFormatStyleEnum) As String
        Get
            Dim Result As New StringBuilder
            ' One date is shown when the range is not completed or when both dates fall on the
            ' same calendar day; otherwise the else branch shows both.
            If IsCompleted = False OrElse DateStarted.Date = DateCompleted.Date Then
                'startDate is the only one..
                With Result
                    .Append(DateStarted.ToShortDateString)
                    If UseTime Then
                        ' Equal times are treated as no completion time, giving "<date> at 9:00
                        ' AM". A completion at 11:30 gives "<date> from 9:00 AM to 11:30 AM".
                        If DateStarted.TimeOfDay.Equals(DateCompleted.TimeOfDay) Then
                            '*********************************
                            '1. have a start time but no completion time...
                            '*********************************
                            .Append(" ")
                            .Append("At".ToLower)
                            .Append(" ")
                            .Append(DateStarted.ToShortTimeString)
                        Else
                            '*********************************
                            '2. have a start and completion time...
                            '*********************************
                            .Append(" ")
                            .Append("From".ToLower)
                            .Append(" ")
                            .Append(DateStarted.ToShortTimeString)
                            .Append(" ")
                            .Append("To".ToLower)
                            .Append(" ")
                            .Append(DateCompleted.ToShortTimeString)
                        End If
                    End If
                    Return .ToString.Trim
                End With
            Else
                'actual start & end dates are specified...
                With Result
                    ' Multi-day case: a completed range with UseTime off gives "<start date> to
                    ' <completion date>".
                    .Append(DateStarted.ToShortDateString)
                    If UseTime Then
                        '*********************************
                        'This first line is if using time
                        '*********************************
                        .Append(" ")
                        .Append("At".ToLower)
                        .Append(" ")
                        .Append(DateStarted.ToShortTimeString)
                    End If

                    '*********************************
                    'This is regardless of if using time or not
                    '*********************************
                    .Append(" ")
                    .Append("To".ToLower)
                    ' The single-line style joins with a space; any other style puts the
                    ' completion date on a second line.
                    .Append(IIf(LineFormat = BriroZo.Enums.LineFormatStyleEnum.LineFormat_SingleLine, " ", vbCrLf))
                    .Append(DateCompleted.ToShortDateString)

                    If UseTime Then
                        .Append(" ")
                        .Append("At".ToLower)
                        .Append(" ")
                        .Append(DateCompleted.ToShortTimeString)
                    End If
                End With
            End If
            Return Result.ToString
        End Get
    End Property
    Public Overloads Function ToString(ByVal LineFormatStyle As BriroZo.Enums.LineFormatStyleEnum) As String
        Return FormattedString(LineFormatStyle)
    End Function
    Public Overrides Function ToString() As String
        ' Plain ToString always uses the single-line style.
        Return FormattedString(BriroZo.Enums.LineFormatStyleEnum.SingleLine)
    End Function
End Class
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
'***************************************************************************************************************
End Namespace
