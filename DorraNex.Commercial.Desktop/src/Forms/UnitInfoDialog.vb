' Runs a form for creating a new Unit in a UnitsCollection at a given position, or for renaming an
' existing Unit and editing its notes. The two shared entry points each pick a constructor, and
' the constructor sets EditMode, which fills in the caption, the button text and, when editing,
' the fields. Changes reach the Unit only when Save is clicked, so cancelling leaves it untouched.
Imports DorraNex.Commercial.Printing
Imports DorraNex.Common.Enums
Imports DorraNex.Commercial.Objects
Imports DorraNex.Common.Objects.IVNoteBasedItem
Imports BriroZo.Enums

Namespace Forms

Partial Public Class UnitInfoDialog
    Inherits System.Windows.Forms.Form

    Public Shared Function Create(ByVal UnitsCollection As UnitsCollection, ByVal Position As Integer, Optional ByVal ParentForm As Form = Nothing) As Unit
        Dim frmUnitInfo As New UnitInfoDialog(UnitsCollection, Position)

        BriroZo.Forms.Display(frmUnitInfo, ParentForm)

        ' Unit is assigned only by a successful Save, so this returns Nothing when the user closes
        ' the dialog without creating anything.
        Return frmUnitInfo.Unit
    End Function

    Public Shared Function Edit(ByVal Unit As Unit, Optional ByVal ParentForm As Form = Nothing) As Boolean
        Return BriroZo.Forms.Display(New UnitInfoDialog(Unit), ParentForm) = DialogResult.OK
    End Function

    Private Sub New(ByVal Unit As Unit)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If Unit Is Nothing Then Throw New NullReferenceException

        _Unit = Unit
        ' _Unit must be set before EditMode, because the Edit branch of the setter reads the name
        ' and notes from it.
        Me.EditMode = EditModeEnum.Edit
    End Sub

    Private Sub New(ByVal UnitsCollection As UnitsCollection, ByVal Position As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _UnitsCollection = UnitsCollection
        _Position = Position

        Me.EditMode = EditModeEnum.Create
    End Sub

    Private _EditMode As EditModeEnum

    Private Property EditMode() As EditModeEnum
        Get
            Return _EditMode
        End Get
        Set(ByVal Value As EditModeEnum)
            _EditMode = Value

            Select Case _EditMode
                Case EditModeEnum.Create
                    ' Me.Text must contain a {0} placeholder from the designer; this replaces it
                    ' with "Create" or "Edit", so the placeholder is used up after the first time
                    ' EditMode is set.
                    Me.Text = String.Format(Me.Text, "Create")

                    Me.hbtnSave.Text = "Create"

                Case EditModeEnum.Edit
                    Me.Text = String.Format(Me.Text, "Edit")

                    Me.hbtnSave.Text = "Save"

                    With _Unit
                        ' Setting the name raises TextChanged, which enables Save when the name is
                        ' not blank.
                        Me.tbUnitName.Text = .Name
                        Me.ertbNotes.Rtf = .Notes
                    End With
            End Select
        End Set
    End Property

    Public ReadOnly Property Unit() As Unit
        Get
            Return _Unit
        End Get
    End Property

    Private _Unit As Unit
    Private _UnitsCollection As UnitsCollection
    Private _Position As Integer

    Public ReadOnly Property NewUnitName() As String
        Get
            Return Me.tbUnitName.Text.Trim
        End Get
    End Property

    Public ReadOnly Property NewNotes() As String
        Get
            Return Me.ertbNotes.Rtf
        End Get
    End Property

    Private Sub tbUnitName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUnitName.TextChanged
        ' Save stays disabled while the trimmed name is empty, so a Unit can never be saved with a
        ' blank name.
        Me.hbtnSave.Enabled = (Me.NewUnitName.Length <> 0)
    End Sub

    Private Sub hbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hbtnSave.Click
        Try
            If Me.EditMode = EditModeEnum.Create Then
                ' The new Unit is added at the chosen position first, and its notes are set
                ' afterwards.
                _Unit = _UnitsCollection.Add(Me.NewUnitName, _Position)
                _Unit.Notes = Me.NewNotes
            Else
                With _Unit
                    .Name = Me.NewUnitName
                    .Notes = Me.NewNotes
                End With
            End If

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch Ex As Exception
            ' On any exception the dialog stays open with the user's input intact, and
            ' DialogResult is not set to OK.
            MsgBox("There was an error saving the Unit/Area" + ControlChars.NewLine + ControlChars.NewLine + Ex.Message, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, "Cannot Save Changes")
        End Try
    End Sub

    Private Sub hbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ertbNotes_BeforeSpellCheck(ByVal sender As Object, ByRef e As System.ComponentModel.CancelEventArgs) Handles ertbNotes.BeforeSpellCheck
        ' The built-in check is cancelled and replaced with two checks. The name is checked first,
        ' and if the user cancels there the notes are not checked.
        e.Cancel = True

        If BriroZo.Correction.SpellChecker.CheckSpelling("Check Unit/Area Name", Me.tbUnitName, BriroZo.Correction.SpellChecker.ShowMessageEnum.Never) = DialogResult.Cancel Then Exit Sub

        BriroZo.Correction.SpellChecker.CheckSpelling("Check Unit/Area Name", Me.ertbNotes.RichTextBox)
    End Sub
End Class

End Namespace
