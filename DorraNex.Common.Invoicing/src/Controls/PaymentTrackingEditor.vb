' A checkbox turns payment tracking on or off, and that setting enables or greys out a payer text
' box and a paid-on date picker. LoadFrom fills the controls from a PaymentInfo without marking
' the editor dirty. SaveTo writes them back, and blanks both values when tracking is off. Any user
' edit sets DirtyStateManager.IsDirty.
Namespace Controls
Public Class PaymentTrackingEditor

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        UpdateUI()
    End Sub

    ''' <summary>
    ''' One handler serves all three inputs: only the checkbox changes which controls are enabled,
    ''' but an edit to any of them marks the editor dirty.
    ''' </summary>
    Private Sub chkMain_CheckedChanged(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles chkMain.CheckedChanged, dtpPaidOn.ValueChanged, txtPaidBy.TextChanged
        If Sender Is chkMain Then UpdateUI()
        DirtyStateManager.IsDirty = True
    End Sub

    Public Property TrackingEnabled() As Boolean
        Get
            Return chkMain.Checked
        End Get
        Set(ByVal value As Boolean)
            chkMain.Checked = value
        End Set
    End Property
    Public Property [ReadOnly]() As Boolean
        Get
            Return Not chkMain.Enabled
        End Get
        Set(ByVal value As Boolean)
            chkMain.Enabled = Not value
            UpdateUI()
        End Set
    End Property
    Private Sub UpdateUI()
        txtPaidBy.Enabled = chkMain.Checked
        ' In read-only mode the payer box stays enabled but cannot be edited, while the date
        ' picker is disabled outright.
        txtPaidBy.ReadOnly = Not chkMain.Enabled
        dtpPaidOn.Enabled = (chkMain.Checked AndAlso chkMain.Enabled)
        dtpPaidOn.ForeColor = IIf(chkMain.Checked, SystemColors.ControlText, SystemColors.ControlDark)
    End Sub

    Public Sub LoadFrom(ByVal PaymentInfo As DorraNex.Common.Objects.PaymentInfo)
        If PaymentInfo Is Nothing Then Exit Sub
        ' Dirty tracking is suspended so that setting controls from code is not taken as a user
        ' edit, and the Finally block turns it back on even if loading throws.
        DirtyStateManager.Enabled = False
        Try

        With PaymentInfo
            ' Tracking counts as on when a date exists or the payer is non-empty. For example, no
            ' date and PaidBy "" leaves it off, and the text and date controls keep their earlier
            ' contents.
            chkMain.Checked = (.DatePaid.HasValue OrElse (Not .PaidBy Is Nothing AndAlso .PaidBy.Length > 0))

            If chkMain.Checked Then
                txtPaidBy.Text = .PaidBy
                If .DatePaid.HasValue Then dtpPaidOn.Value = .DatePaid.Value
            End If
        End With

        Finally
        DirtyStateManager.Enabled = True
        End Try
    End Sub
    Public Sub SaveTo(ByVal PaymentInfo As DorraNex.Common.Objects.PaymentInfo)
        If PaymentInfo Is Nothing Then Exit Sub
        With PaymentInfo
            .PaidBy = IIf(chkMain.Checked, txtPaidBy.Text, String.Empty)
            ' When tracking is off, IIf yields Nothing, which leaves DatePaid without a value.
            .DatePaid = IIf(chkMain.Checked, dtpPaidOn.Value, Nothing)
        End With
    End Sub
End Class
End Namespace
