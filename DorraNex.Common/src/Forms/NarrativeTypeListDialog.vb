' Lets the user pick a narrative type from a list and returns the chosen row, or Nothing if the
' dialog is not accepted with OK. The type passed in is held until OnLoad, when it becomes the
' current row of the list's collection. Pressing Enter accepts whichever row is current.
Option Compare Text

Imports DorraNex.Common.DAL.NarrativeTypeAccess
Imports BriroZo.Utils.UI.Forms

Namespace Forms
Public Class NarrativeTypeListDialog
#Region " Methods "

    Public Shared Function Display( _
       ByVal PreSelectedNarrativeType As NarrativeTypesRow _
     ) As NarrativeTypesRow
        Dim form As NarrativeTypeListDialog
        form = New NarrativeTypeListDialog(PreSelectedNarrativeType)
        Select Case BriroZo.Utils.UI.Forms.Display(form)
            Case Windows.Forms.DialogResult.OK
                ' SelectedItem reads the collection's current row as it stood when the dialog
                ' closed.
                Return form.SelectedItem
        End Select
        Return Nothing
    End Function

    Private Sub New( _
       ByVal PreSelectedNarrativeType As NarrativeTypesRow _
     )
        Me.InitializeComponent()
        Me.PreSelectedNarrativeType = PreSelectedNarrativeType
    End Sub

#End Region
#Region " Members "
    Private PreSelectedNarrativeType As DorraNex.Common.DAL.NarrativeTypeAccess.NarrativeTypesRow

#End Region
#Region " Properties "
    Public ReadOnly Property Items() As NarrativeTypesCollection
        Get
            Return ntlMain.slNarrativeTypes.Items
        End Get
    End Property

    Public Property SelectedItem() As NarrativeTypesRow
        Get
            Return Me.Items.CurrentRow
        End Get
        Set(ByVal newValue As NarrativeTypesRow)
            ' A Nothing pre-selection falls back to the first row.
            If newValue Is Nothing Then
                Me.Items.MoveFirst()
                Exit Property
            End If
            ' The match is made by name against the list's own table, so a row from another table
            ' instance still selects its counterpart here.
            Me.Items.CurrentRow = Me.Items.DataTable.FindRowByName(newValue.Name)
        End Set
    End Property

#End Region
#Region " Overridden Functions "
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' The pre-selection is applied only after the base load has run.
        Me.SelectedItem = PreSelectedNarrativeType
    End Sub
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The carriage return from Enter is marked handled and not passed on, because OnKeyDown
        ' already treats Enter as accepting the dialog.
        If e.KeyChar = vbCr Then
            e.Handled = True
            Exit Sub
        End If
        MyBase.OnKeyPress(e)
    End Sub
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            ' Setting DialogResult on a form shown modally closes it, so Display returns the
            ' current row.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

#End Region

End Class
End Namespace
