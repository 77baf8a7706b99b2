' A user control that pairs a list of probable-cost rows with an editor, so the user can add,
' overwrite, delete or clear entries. Selecting a row in the list loads it into the editor and
' sets whether Update and Delete are enabled. Changes in the editor enable Add only once its data
' is complete. Each button runs its row action and then saves through the list when AutoSave is
' set. The list holds the data table and its file, and this control passes DataFile,
' ProbableCosts, Reload and Save through to it.
Option Explicit On 
Option Strict On

Imports DorraNex.Common.DataSets.ProbableCostsDataSet

Imports System.ComponentModel

Public Class ProbableCostsManager
    Inherits System.Windows.Forms.UserControl

#Region "Ctor"

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        MyBase.CreateControl()
    End Sub

#End Region

    Private Sub ProbableCostsList_SelectionChanged(ByVal sender As Object, ByVal e As ProbableCostsList.ProbableCostEventArgs) _
    Handles ProbableCostsList.SelectionChanged
        Me.ProbableCostEditor.InitFrom(e.ProbableCost)

        ' When nothing is selected, both row buttons are disabled.
        Dim selected As Boolean = Not (e.ProbableCost Is Nothing)
        btnUpdate.Enabled = selected
        btnDelete.Enabled = selected
    End Sub

    Private Sub ButtonHandler(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnClear.Click, btnAddNew.Click, btnUpdate.Click, btnDelete.Click
        Select Case True
            Case sender Is Me.btnAddNew
                Me.AddNewRow()
            Case sender Is Me.btnUpdate
                Me.UpdateRow()
            Case sender Is Me.btnDelete
                Me.DeleteRow()
            Case sender Is Me.btnClear
                Me.ProbableCostEditor.Clear()
        End Select

        ' Saving runs after every button, including Clear and a declined confirmation.
        If AutoSave Then Save()
    End Sub

    Private Sub ProbableCostEditor_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ProbableCostEditor.DataChanged
        Dim hasData As Boolean = Me.ProbableCostEditor.HasCompleteData
        Me.btnAddNew.Enabled = hasData
        ' Update needs both complete editor data and a selected row, while Add needs only complete
        ' data.
        Me.btnUpdate.Enabled = hasData AndAlso Not (Me.ProbableCostsList.SelectedProbableCost Is Nothing)
    End Sub

    <DefaultValue(True)> _
    Public Property AutoSave() As Boolean = True

    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property DataFile() As System.IO.FileInfo
        Get
            Return Me.ProbableCostsList.DataFile
        End Get
        Set(ByVal value As System.IO.FileInfo)
            Me.ProbableCostsList.DataFile = value
        End Set
    End Property

    Public ReadOnly Property ProbableCosts() As ProbableCostsDataTable
        Get
            Return Me.ProbableCostsList.ProbableCosts
        End Get
    End Property

    Public Sub AddNewRow()
        ' NewRow gives a detached row with the table's columns, and it joins the table only after
        ' the editor has filled it.
        Dim row As ProbableCostsRow = CType(Me.ProbableCostsList.ProbableCosts.NewRow, ProbableCostsRow)
        Me.ProbableCostEditor.WriteTo(row)
        Me.ProbableCostsList.ProbableCosts.Rows.Add(row)
    End Sub

    Public Sub UpdateRow()
        ' Callers must have a selected row, and answering No leaves that row unchanged.
        If ProbableCostsManager.ConfirmUpdate Then
            Me.ProbableCostEditor.WriteTo(Me.ProbableCostsList.SelectedProbableCost)
        End If
    End Sub

    Public Sub DeleteRow()
        If ProbableCostsManager.ConfirmDelete Then
            ' DataRow.Delete removes a newly added row at once and only marks an existing row as
            ' deleted.
            Me.ProbableCostsList.SelectedProbableCost.Delete()
        End If
    End Sub

    Public Sub Reload()
        Me.ProbableCostsList.Reload()
    End Sub

    Public Sub Save()
        Me.ProbableCostsList.Save()
    End Sub

    Public Shared Function ConfirmUpdate() As Boolean
        Return MsgBox("You are about to overwrite the selected row with the new data." & vbCrLf & vbCrLf & _
            "Are you sure?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Update Row") = MsgBoxResult.Yes
    End Function

    Public Shared Function ConfirmDelete() As Boolean
        Return MsgBox("You are about to delete the selected row." & vbCrLf & vbCrLf & _
            "Are you sure?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete Row") = MsgBoxResult.Yes
    End Function


End Class
