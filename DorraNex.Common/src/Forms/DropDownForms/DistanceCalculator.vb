' A drop-down form that takes a start and an end distance and shows how far apart they are.
' Editing either box reruns CalculateDistances, which parses both boxes into the backing fields
' that the properties return. The OK button is enabled only while a total exists. Closing with OK
' writes the formatted total into the parent control's text.
Imports BriroZo.Forms, BriroZo.Parsers, DorraNex.Common.Formatters

Namespace Forms.DropDownForms

Public Class DistanceCalculator
#Region " Private Members "

    Private _StartDistance As Nullable(Of Single)
    Private _EndDistance As Nullable(Of Single)
    Private _TotalDistance As Nullable(Of Single)
    ''' <summary>
    ''' Shown in the total label while the box being edited does not parse.
    ''' </summary>
    Private InvalidNumberText As String = "###"

#End Region

#Region " Private Methods "

    Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As EventArgs) Handles tbDistanceStart.TextChanged, tbDistanceEnd.TextChanged

        Dim Tb As TextBox = DirectCast(sender, TextBox)
        Dim Distance As Nullable(Of Single) = ParseNullableSingle(Tb.Text)

        If Distance.HasValue = True Then
            Tb.ForeColor = SystemColors.WindowText
            CalculateDistances()
        Else
            Tb.ForeColor = Color.Red
            CalculateDistances()
            ' This must come after CalculateDistances, which blanks the label when there is no
            ' total.
            lblTotalDistance.Text = InvalidNumberText
        End If

        Tb = Nothing

    End Sub

    Private Sub ValidatingHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbDistanceStart.Validating, tbDistanceEnd.Validating

        Dim Tb As TextBox = DirectCast(sender, TextBox)
        ' On leaving a box, a value that parses is rewritten in formatted form; text that does not
        ' parse stays as typed and stays red.
        Dim Distance As Nullable(Of Single) = ParseNullableSingle(Tb.Text, 0, Nothing)

        If Distance.HasValue = True Then
            Tb.Text = FormatDistance(Distance)
        End If

        Tb = Nothing

    End Sub

    Private Sub ButtonHandler(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click, btnOK.Click

        ' The button's DialogResult is passed on to Hide, and OnDropDownFormClosed later checks it
        ' for OK.
        Hide(DirectCast(sender, Button).DialogResult)

    End Sub

    Private Sub CalculateDistances()

        _StartDistance = ParseNullableSingle(tbDistanceStart.Text)
        _EndDistance = ParseNullableSingle(tbDistanceEnd.Text)

        ' Start 2.5 and end 10 give a total of 7.5. Start 10 and end 2.5 give no total, so the
        ' label is blanked and OK is disabled.
        If _StartDistance.HasValue AndAlso _EndDistance.HasValue AndAlso _StartDistance.Value <= _EndDistance.Value Then
            _TotalDistance = _EndDistance.Value - _StartDistance.Value
        Else
            _TotalDistance = Nothing
        End If

        With lblTotalDistance
            If _TotalDistance.HasValue = True Then
                .ForeColor = Color.MediumBlue
                ' A new Font is made only when the style actually changes, not on every keystroke.
                If .Font.Style <> FontStyle.Bold Then .Font = New Font(.Font, FontStyle.Bold)
                .Text = FormatDistance(_TotalDistance, True)
            Else
                .ForeColor = SystemColors.GrayText
                If .Font.Style <> FontStyle.Regular Then .Font = New Font(.Font, FontStyle.Regular)
                .Text = String.Empty
            End If
        End With

        btnOK.Enabled = _TotalDistance.HasValue

    End Sub

    Public Overrides Sub Reset()

        tbDistanceStart.Text = String.Empty
        tbDistanceEnd.Text = String.Empty
        CalculateDistances()
        ' The label ends blank, whatever the TextChanged handlers wrote while the boxes were being
        ' cleared.
        lblTotalDistance.Text = String.Empty

    End Sub

#End Region

#Region " Public Properties "

    Public Property StartDistance() As Nullable(Of Single)
        Get
            Return _StartDistance
        End Get
        Set(ByVal Value As Nullable(Of Single))
            ' The setter only writes the box. The field is updated through TextChanged, so the
            ' getter returns the parsed text.
            tbDistanceStart.Text = FormatDistance(Value)
        End Set
    End Property

    Public Property EndDistance() As Nullable(Of Single)
        Get
            Return _EndDistance
        End Get
        Set(ByVal Value As Nullable(Of Single))
            tbDistanceEnd.Text = FormatDistance(Value)
        End Set
    End Property

    Public ReadOnly Property TotalDistance() As Nullable(Of Single)
        Get
            Return _TotalDistance
        End Get
    End Property

#End Region

#Region " Protected Methods "

    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)

        MyBase.OnActivated(e)
        tbDistanceStart.Focus()

    End Sub

    Protected Overrides Sub OnDropDownFormClosed(ByVal e As DropDownFormClosedEventArgs)

        MyBase.OnDropDownFormClosed(e)

        ' On Cancel the parent control's text is left unchanged.
        If e.DialogResult = Windows.Forms.DialogResult.OK Then
            e.ParentControl.Text = FormatDistance(TotalDistance)
        End If

    End Sub

#End Region

End Class

End Namespace
