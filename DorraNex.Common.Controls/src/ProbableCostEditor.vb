' A WinForms user control edits one probable-cost record: a type picked from a lookup, a
' description, units and unit cost, plus a live total. InitFrom fills the fields from a row, or
' blanks them for Nothing, and then marks DirtyManager clean. WriteTo copies the fields back into
' a row. Any field edit raises DataChanged, and leaving the control while it is dirty asks the
' user whether to continue.
#Region " Imports statements "
Imports DorraNex.Common.DataSets
Imports BriroZo
Imports BriroZo.Objects
#End Region

<System.ComponentModel.DefaultEvent("DataChanged")> _
Public Class ProbableCostEditor
    Inherits System.Windows.Forms.UserControl

    Public Event DataChanged(ByVal sender As Object, ByVal e As EventArgs)

    Protected Overridable Sub OnDataChanged(ByVal e As EventArgs)
        RaiseEvent DataChanged(Me, e)
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        CreateControl()

        ' The lookup list is assigned only when Utils.IsRunTime is true, so
        ' Lookups.ProbableCostTypes is not read while the control is being designed.
        If Utils.IsRunTime Then
            lcProbableCostType.LookupList = Lookups.ProbableCostTypes
        End If

    End Sub

    Public ReadOnly DirtyManager As New BriroZo.Components.DirtyStateManager(Me)
#End Region

    Public Property ProbableCostType() As String
        Get
            Return lcProbableCostType.Text.Trim
        End Get
        Set(ByVal Value As String)
            ' Concatenating with String.Empty turns a Nothing value into an empty string, so Trim
            ' cannot fail on a null.
            lcProbableCostType.Text = String.Concat(Value, String.Empty).Trim
        End Set
    End Property

    Public Property Description() As String
        Get
            Return tbDescription.Text.Trim
        End Get
        Set(ByVal Value As String)
            tbDescription.Text = (Value + String.Empty).Trim
        End Set
    End Property

    Public Property Units() As Single
        Get
            ' Empty or unparseable text gives 0 instead of an exception, so a blank box and a zero
            ' value read the same.
            Try
                Return Single.Parse(tbUnits.Text)
            Catch ex As Exception
                Return 0
            End Try
        End Get
        Set(ByVal Value As Single)
            ' Zero is shown as an empty box, which pairs with the getter reading empty text back
            ' as 0.
            tbUnits.Text = IIf(Value = 0, String.Empty, Value)
        End Set
    End Property

    Public Property UnitCost() As Single
        Get
            Try
                Return Single.Parse(tbUnitCost.Text)
            Catch ex As Exception
                Return 0
            End Try
        End Get
        Set(ByVal Value As Single)
            tbUnitCost.Text = IIf(Value = 0, String.Empty, Value)
        End Set
    End Property

    Public ReadOnly Property TotalCost() As Single
        Get
            ' For example, 2.5 units at a unit cost of 40 gives a total of 100.
            Return UnitCost * Units
        End Get
    End Property

    Public ReadOnly Property HasCompleteData() As Boolean
        Get
            ' A record is incomplete if either units or unit cost is zero, even when the type and
            ' description are filled.
            If ProbableCostType.Length = 0 OrElse Description.Length = 0 OrElse TotalCost = 0 Then Return False
            Return True
        End Get
    End Property

    Public Sub InitFrom(ByVal Row As ProbableCostsDataSet.ProbableCostsRow)
        If Row Is Nothing Then
            ProbableCostType = String.Empty
            Description = String.Empty
            Units = 0
            UnitCost = 0
        Else
            With Row
                ProbableCostType = .Type
                Description = .Description
                Units = .Units
                UnitCost = .UnitCost
            End With
        End If

        ' The reset comes after all four setters have run, so loading a row leaves the editor
        ' clean even though those setters raised TextChanged.
        DirtyManager.IsDirty = False
    End Sub

    Public Sub WriteTo(ByVal Row As ProbableCostsDataSet.ProbableCostsRow)
        With Row
            .Type = ProbableCostType
            .Description = Description
            .Units = Units
            .UnitCost = UnitCost
        End With
    End Sub

    Private Sub UpdateTotalHandler(ByVal sender As Object, ByVal e As EventArgs) Handles tbUnitCost.TextChanged, tbUnits.TextChanged
        ' The total is shown with thousands separators and two decimals, so 1234.5 is displayed as
        ' "1,234.50".
        lblTotalCost.Text = Format(TotalCost, "#,0.00")
    End Sub

    Private Sub DataChangedHandler(ByVal sender As Object, ByVal e As EventArgs) Handles lcProbableCostType.TextChanged, tbDescription.TextChanged, tbUnitCost.TextChanged, tbUnits.TextChanged
        OnDataChanged(EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)
        ' When the user answers No, e.Cancel is set to True, which cancels validation and keeps
        ' focus in the editor.
        If DirtyManager.IsClean Then Exit Sub
        If MsgBox("You changed the values in the cost estimates editor, but you have not" & ControlChars.NewLine & "yet saved or applied your changes.  Do you want to continue anyway?", _
                                MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Changes Not Saved") = MsgBoxResult.No Then e.Cancel = True
    End Sub

    Public Sub Clear()
        ' Clear reuses the Nothing branch of InitFrom, so it also leaves the editor clean.
        InitFrom(Nothing)
    End Sub

End Class
