' Edits a DateRange through date pickers, time pickers, a completed checkbox and a date-only
' versus date-and-time option. InitFrom loads the controls, falling back to Clear when given
' Nothing. WriteTo merges each date picker with its time picker and saves the range's parent item.
' Data bindings set in the constructor keep picker visibility and enabled state in step with the
' option and checkbox. UpdateLabels rewrites the captions after every load and every option or
' checkbox click.
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Interfaces

Public Class DateRangeEditor

#Region "Constructors"

    Public Sub New()

        InitializeComponent()

        AddHandler optDateOnly.Click, AddressOf TimeDateOptionClicked
        AddHandler optDateAndTime.Click, AddressOf TimeDateOptionClicked

        ' Time pickers appear only in date-and-time mode, and the completion pickers are enabled
        ' only while Completed is checked; these bindings do not touch captions, so the click
        ' handlers refresh those.
        dtpTimeStarted.DataBindings.Add("Visible", optDateAndTime, "Checked")
        dtpTimeCompleted.DataBindings.Add("Visible", optDateAndTime, "Checked")
        dtpDateCompleted.DataBindings.Add("Enabled", chkCompleted, "Checked")
        dtpTimeCompleted.DataBindings.Add("Enabled", chkCompleted, "Checked")

        UpdateLabels()

    End Sub

#End Region

#Region "Public Methods"

    Public Sub Clear()

        ' Now is read once so all four pickers receive the identical value.
        Dim dtNow As Date = Now

        chkCompleted.Checked = True
        optDateAndTime.Checked = True
        dtpDateStarted.Value = dtNow
        dtpDateCompleted.Value = dtNow
        dtpTimeStarted.Value = dtNow
        dtpTimeCompleted.Value = dtNow

        UpdateLabels()

    End Sub

    Public Sub InitFrom(ByVal DateRange As DateRange)

        If DateRange Is Nothing Then
            Clear()
        Else
            With DateRange
                chkCompleted.Checked = .IsCompleted
                If .UseTime Then
                    optDateAndTime.Checked = True
                Else
                    optDateOnly.Checked = True
                End If
                dtpDateStarted.Value = DateRange.DateStarted
                ' The same DateTime feeds both the date and the time picker, because WriteTo takes
                ' the date part from one and the time of day from the other.
                dtpTimeStarted.Value = DateRange.DateStarted
                dtpDateCompleted.Value = DateRange.DateCompleted
                dtpTimeCompleted.Value = DateRange.DateCompleted
            End With
        End If

        UpdateLabels()

    End Sub

    Public Sub WriteTo(ByVal DateRange As DateRange)

        ' Unlike InitFrom, this needs a non-Nothing DateRange with a non-Nothing ParentItem.
        With DateRange

            ' The caller's CacheUpdates setting is saved here and restored before the single
            ' Save(False).
            Dim vOpCacheUpdates As Boolean
            With .ParentItem
                vOpCacheUpdates = .CacheUpdates
                .CacheUpdates = True
            End With

            .UseTime = optDateAndTime.Checked
            .IsCompleted = chkCompleted.Checked

            ' Combines the date picker's calendar day with the time picker's time of day; for
            ' example, a date picker on some day plus a 14:30 time picker gives that day at 14:30.
            ' Hidden time pickers still contribute their time.
            .DateStarted = dtpDateStarted.Value.Date.Add(dtpTimeStarted.Value.TimeOfDay)
            .DateCompleted = dtpDateCompleted.Value.Date.Add(dtpTimeCompleted.Value.TimeOfDay)

            With .ParentItem
                .CacheUpdates = vOpCacheUpdates
                .Save(False)
            End With

        End With

    End Sub

#End Region

#Region "Event Handlers"

    Private Sub TimeDateOptionClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateLabels()
    End Sub

    Private Sub chkCompleted_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCompleted.Click
        UpdateLabels()
    End Sub

#End Region

#Region "Support Procedures"

    Private Sub UpdateLabels()

        Dim bUseTime As Boolean = optDateAndTime.Checked
        Dim bIsComplete As Boolean = chkCompleted.Checked

        ' Completed ranges get "Start" wording, since a completion date is also shown; incomplete
        ' ones describe a single date. The time flag adds "and Time".
        lblInspectionDateTime.Text = CStr(IIf(bIsComplete, _
            IIf(bUseTime, "Inspection Start Date and Time:", "Inspection Start Date:"), _
            IIf(bUseTime, "Inspection Date and Time:", "Inspection Date:")))

        chkCompleted.Text = CStr(IIf(bUseTime, "Specify Date and Time completed:", "Specify Date Completed:"))

    End Sub

#End Region

End Class
