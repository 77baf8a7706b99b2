' A user control that edits a start date and time plus an optional completion date and time,
' loading from and saving to either a DataRow or a DateRange object. Each moment is split across a
' date picker and a time picker and recombined on save. UpdateUI resets column spans and captions
' after any toggle change. Every toggle click or picker change raises SetDirty, so the host can
' track unsaved edits.
Option Compare Text
Namespace Controls
Public Class DateRangeEditor
    Public Event SetDirty(ByVal sender As Object, ByVal e As System.EventArgs)

    Protected Sub OnSetDirty(e As EventArgs)
        RaiseEvent SetDirty(Me, e)
    End Sub

    Const DefaultStartField As String = "DateStarted"
    Const DefaultEndField As String = "DateCompleted"
    Const DefaultUseTimesField As String = "UseTimes"
    Sub New()
        InitializeComponent()
        ' These bindings keep time pickers visible only in date-and-time mode and completion
        ' pickers enabled only while completion is checked, so UpdateUI never sets Visible or
        ' Enabled itself.
        dtpTimeStarted.DataBindings.Add("Visible", optDateTime, "Checked")
        dtpTimeCompleted.DataBindings.Add("Visible", optDateTime, "Checked")
        dtpDateCompleted.DataBindings.Add("Enabled", chkCompleted, "Checked")
        dtpTimeCompleted.DataBindings.Add("Enabled", chkCompleted, "Checked")
        UpdateUI()
    End Sub

    Sub Clear()
        Dim dtDate = Now()
        ' Setting the picker values fires their ValueChanged handler, so clearing also raises
        ' SetDirty.
        chkCompleted.Checked = True
        optDateTime.Checked = True
        dtpDateStarted.Value = dtDate
        dtpDateCompleted.Value = dtDate
        dtpTimeStarted.Value = dtDate
        dtpTimeCompleted.Value = dtDate
        UpdateUI()
    End Sub

    Private Sub UpdateUI()
        Dim ShowTimeControls As Boolean = optDateTime.Checked
        Dim ShowCompleteControls As Boolean = chkCompleted.Checked
        ' Date pickers span two columns in date-only mode and one column when the time pickers are
        ' shown.
        Dim dateTableColumnSpans As Integer = IIf(optDateTime.Checked, 1, 2)
        With MainTableLayoutPanel
            .SuspendLayout()
            .SetColumnSpan(dtpDateStarted, dateTableColumnSpans)
            .SetColumnSpan(dtpDateCompleted, dateTableColumnSpans)
            .ResumeLayout()
        End With
        ' Four caption variants: for example, completion checked in date-only mode gives
        ' "Inspection Start Date:".
        lblDateTime.Text = IIf(ShowCompleteControls, IIf(ShowTimeControls, "Inspection Start Date and Time:", "Inspection Start Date:"), IIf(ShowTimeControls, "Inspection Date and Time:", "Inspection Date:"))
        chkCompleted.Text = IIf(ShowTimeControls, "Specify Date and Time completed:", "Specify Date Completed:")
    End Sub

    Sub InitFrom(Row As DataRow, Optional StartField As String = DefaultStartField, Optional EndField As String = DefaultEndField, Optional UseTimesField As String = DefaultUseTimesField)
        If Row Is Nothing Then
            Clear()
        Else
            With Row
                ' A null start or end field leaves the matching pickers at their previous values
                ' rather than resetting them.
                chkCompleted.Checked = Not .IsNull(EndField)
                ' A null UseTimes field counts as date-only.
                If .IsNull(UseTimesField) OrElse .Item(UseTimesField) = False Then
                    optDateOnly.Checked = True
                Else
                    optDateTime.Checked = True
                End If
                If Not .IsNull(StartField) Then
                    dtpDateStarted.Value = .Item(StartField)
                    dtpTimeStarted.Value = .Item(StartField)
                End If
                If Not .IsNull(EndField) Then
                    dtpDateCompleted.Value = .Item(EndField)
                    dtpTimeCompleted.Value = .Item(EndField)
                End If
            End With
        End If
        UpdateUI()
    End Sub

    Sub WriteTo(Row As DataRow, Optional StartField As String = DefaultStartField, Optional EndField As String = DefaultEndField, Optional UseTimesField As String = DefaultUseTimesField)
        If Row Is Nothing Then Exit Sub
        With Row
            .Item(UseTimesField) = optDateTime.Checked
            ' The date comes from the date picker and the time of day from the time picker. In
            ' date-only mode the hidden time picker still supplies its time, so a time of day of
            ' 14:30 is kept.
            .Item(StartField) = dtpDateStarted.Value.Date.Add(dtpTimeStarted.Value.TimeOfDay)
            If chkCompleted.Checked Then
                .Item(EndField) = dtpDateCompleted.Value.Date.Add(dtpTimeCompleted.Value.TimeOfDay)
            Else
                ' Writing DBNull here is what makes the DataRow InitFrom read the range back as
                ' not completed.
                .Item(EndField) = DBNull.Value
            End If
        End With
    End Sub

    ''' <summary>
    ''' The same, for a DateRange (the Commercial program's inspection dates).
    ''' </summary>
    Public Sub InitFrom(ByVal DateRange As Objects.DateRange)
        If DateRange Is Nothing Then
            Clear()
        Else
            With DateRange
                chkCompleted.Checked = .IsCompleted
                If .UseTime Then
                    optDateTime.Checked = True
                Else
                    optDateOnly.Checked = True
                End If
                ' Unlike the DataRow version, all four pickers are set unconditionally, including
                ' the completion pickers when the range is not completed.
                dtpDateStarted.Value = .DateStarted
                dtpTimeStarted.Value = .DateStarted
                dtpDateCompleted.Value = .DateCompleted
                dtpTimeCompleted.Value = .DateCompleted
            End With
        End If
        UpdateUI()
    End Sub

    ''' <summary>
    ''' CacheUpdates is forced on while the four values are set, then restored before the one save.
    ''' </summary>
    Public Sub WriteTo(ByVal DateRange As Objects.DateRange)
        With DateRange
            ' DateRange and its ParentItem must be non-null, since neither is checked.
            Dim CacheUpdates As Boolean = .ParentItem.CacheUpdates
            .ParentItem.CacheUpdates = True
            .UseTime = optDateTime.Checked
            .IsCompleted = chkCompleted.Checked
            .DateStarted = dtpDateStarted.Value.Date.Add(dtpTimeStarted.Value.TimeOfDay)
            ' DateCompleted is written even when IsCompleted is False. Only the DataRow version
            ' clears the end value.
            .DateCompleted = dtpDateCompleted.Value.Date.Add(dtpTimeCompleted.Value.TimeOfDay)
            .ParentItem.CacheUpdates = CacheUpdates
            .ParentItem.Save(False)
        End With
    End Sub

    ''' <summary>
    ''' Handles clicks on both option buttons.
    ''' </summary>
    Private Sub TimeDateOptionClicked(sender As Object, e As EventArgs) Handles optDateOnly.Click, optDateTime.Click
        UpdateUI()
        OnSetDirty(EventArgs.Empty)
    End Sub

    Private Sub chkCompleted_Click(sender As Object, e As EventArgs) Handles chkCompleted.Click
        UpdateUI()
        OnSetDirty(EventArgs.Empty)
    End Sub

#Region "Date Controls"
    ''' <summary>
    ''' This also fires for value changes made in code, such as by Clear or InitFrom.
    ''' </summary>
    Private Sub DateTimePickerValueChangedHandler(sender As Object, e As System.EventArgs) Handles dtpTimeStarted.ValueChanged, dtpTimeCompleted.ValueChanged, dtpDateCompleted.ValueChanged, dtpDateStarted.ValueChanged
        OnSetDirty(EventArgs.Empty)
    End Sub

#End Region

    <System.ComponentModel.Browsable(True), _
  System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
  System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            ' Text forwards to the group box caption. The attributes above expose it in the
            ' designer and serialize it.
            Return gbMain.Text
        End Get
        Set(value As String)
            gbMain.Text = value
        End Set
    End Property
End Class
End Namespace
