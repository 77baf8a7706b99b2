' A distance entry control made of a text box and a button that drops down a distance calculator.
' Picking OK in the calculator writes its total into the text box. Typing in the box marks the
' control dirty, while setting Distance from code does not. The control's height is always held to
' the text box's height.
Imports DorraNex.Common.Forms
Imports BriroZo
Imports BriroZo.Forms

Namespace Controls
Public Class DistanceBox

#Region " Public Properties "
    Public Property Distance() As Single?
        Get
            Return dtbDistance.Value
        End Get
        Set(ByVal Value As Single?)
            ' Dirty tracking is switched off while the value is loaded, so the TextChanged
            ' handler's IsDirty write is not taken as a user edit.
            DirtyStateManager.Enabled = False
            dtbDistance.Value = Value
            DirtyStateManager.Enabled = True
        End Set
    End Property
#End Region


#Region " Private Properties "
    Private WithEvents DistanceCalculator As New DorraNex.Common.Forms.DropDownForms.DistanceCalculator
#End Region

#Region " Event Handlers "
    Private Sub cbtnDistance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtnDistance.Click
        Call DistanceCalculator.DropDown(dtbDistance, True)
    End Sub

    Private Sub DistanceCalculator_DropDownFormClosed(ByVal sender As Object, ByVal e As DropDownFormBase.DropDownFormClosedEventArgs) Handles DistanceCalculator.DropDownFormClosed
        If e.DialogResult = DialogResult.OK Then
            ' The result is written to Text rather than Value, so TextChanged fires with tracking
            ' on and the control becomes dirty. The "#,0" format adds group separators and drops
            ' decimals, so 1234.6 shows as "1,235".
            dtbDistance.Text = Format(DistanceCalculator.TotalDistance, "#,0")
        End If
    End Sub

    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As System.Windows.Forms.BoundsSpecified)
        ' Whatever height the caller asks for is replaced with the inner text box's height, so
        ' only position and width can change.
        MyBase.SetBoundsCore(x, y, width, dtbDistance.Height, specified)
    End Sub

    Private Sub dtbDistance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtbDistance.TextChanged
        DirtyStateManager.IsDirty = True
    End Sub
#End Region

#Region " Embedded Class: DistanceTextBox "
    Public Class DistanceTextBox
        Inherits TextBox

#Region " Default Constructor "
        Public Sub New()
            Me.SetStyle(ControlStyles.FixedWidth, True)
        End Sub
#End Region

#Region " Public Properties "
        Public Property Value() As Single?
            Get
                ' Nothing is stored here: the value is parsed from the current text each time, so
                ' it round-trips through the text that the setter's formatter produced.
                Return Parsers.ParseNullableSingle(Me.Text, 0, Nothing)
            End Get
            Set(ByVal Value As Single?)
                Me.Text = Formatters.FormatDistance(Value)
            End Set
        End Property
#End Region
    End Class
#End Region

End Class
End Namespace
