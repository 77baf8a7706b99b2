' Provides a Windows Forms control for viewing, adding, updating and deleting invoice line items
' held in an IVCollectionBase. The collection is bound to the grid, and an editor (ilieMain) shows
' the collection's current row. The Add, Save and Delete buttons route to Save or Delete, which
' write through the collection and then raise CollectionChanged. Every path ends in RefreshUI,
' which reloads the editor and sets which buttons are enabled.
Option Compare Text
Option Explicit On
Option Strict On
Option Infer Off

Imports System.Data
Imports DorraNex.Common.Invoicing.Objects
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.Enums
Imports System.Windows.Forms

Namespace Controls
Public Class MasterInvoiceLineItemManager


    ' --------------------------------------------------------------------------------
    ' Private variables
    ' --------------------------------------------------------------------------------
    Private WithEvents _Items As IVCollectionBase
    ''' <summary>
    ''' Raised only after a successful save or delete, with Add, Refresh or Remove as the action.
    ''' The element argument is always Nothing.
    ''' </summary>
    Public Event CollectionChanged As System.ComponentModel.CollectionChangeEventHandler
    ' --------------------------------------------------------------------------------
    ' Properties
    ' --------------------------------------------------------------------------------
    <System.ComponentModel.DesignerSerializationVisibility( _
        System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable( _
        System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property Items() As IVCollectionBase
        Get
            Return _Items
        End Get
        Set(ByVal Value As IVCollectionBase)
            _Items = Value
            ' Automatic column generation is turned off before binding, so the grid does not build
            ' columns from the collection itself.
            grdMain.AutoGenerateColumns = False
            grdMain.DataSource = _Items
            ' Assigning Nothing clears the editor and disables all three buttons.
            Me.RefreshUI()
        End Set
    End Property



    ' --------------------------------------------------------------------------------
    ' Overrides
    ' --------------------------------------------------------------------------------
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Brings the buttons and editor into step with the current state, even if Items was never
        ' assigned.
        Me.RefreshUI()
    End Sub

    ' --------------------------------------------------------------------------------
    ' Event Handlers
    ' --------------------------------------------------------------------------------
    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnAdd.Click, btnDelete.Click, btnSave.Click
        ' Select Case True runs the first branch whose test is true. Add writes the editor into a
        ' new row, while Save writes it into the current row.
        Select Case True
            Case Sender Is btnAdd
                Me.Save(False)
            Case Sender Is btnSave
                Me.Save(True)
            Case Sender Is btnDelete
                Me.Delete()
        End Select
    End Sub

    Private Sub _Items_CurrentIDChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles _Items.CurrentIDChanged
        ' Keeps the editor showing the collection's current row.
        Me.RefreshEditor()
    End Sub

    ' --------------------------------------------------------------------------------
    ' Public Methods
    ' -------------------------------------------------------------------------------- 
    Public Sub RefreshUI()
        Me.RefreshEditor()
        ' Add needs only a collection, but Save and Delete also need at least one row. For
        ' example, with an empty collection only Add is enabled.
        Dim blnEnable As Boolean = (_Items IsNot Nothing)
        btnAdd.Enabled = blnEnable
        btnSave.Enabled = blnEnable
        btnDelete.Enabled = blnEnable
        If Not blnEnable Then Exit Sub
        blnEnable = blnEnable And _Items.Count > 0
        btnSave.Enabled = blnEnable
        btnDelete.Enabled = blnEnable
    End Sub


    ' --------------------------------------------------------------------------------
    ' Private Methods
    ' --------------------------------------------------------------------------------
    Private Sub RefreshEditor()
        ilieMain.Clear()
        If _Items Is Nothing Then Exit Sub
        ' The Quantity field is shown only when the underlying table has a Quantity column. This
        ' is set before the Count check so it also applies to an empty collection.
        ilieMain.ShowQuantity = _Items.DataTable.Columns.Contains("Quantity")
        If _Items.Count = 0 Then Exit Sub
        ilieMain.LoadFrom(New DorraNex.Common.Invoicing.Objects.InvoiceLineItem(_Items.CurrentRow))
    End Sub

    Private Sub Delete()
        ' The dialog offers only Yes or No, so the delete goes ahead only on Yes.
        If MessageBox.Show("This can NOT be undone. Proceed?", _
            "Confirmation Required", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) _
            = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Declared outside the Try so the Catch block can restore the row.
        Dim DataRow As DataRow = Nothing
        Try
            With _Items
                DataRow = .CurrentRow
                DataRow.Delete()
                .Save()
                ' If a current row remains after the save, LoadByID is called with that row's ID.
                If .CurrentRow IsNot Nothing Then .LoadByID(CType(.CurrentRow("ID"), Integer?), IDTypeEnum.ID)
            End With

            Me.OnCollectionChanged(System.ComponentModel.CollectionChangeAction.Remove)
        Catch Exception As Exception
            MessageBox.Show(Exception.Message, _
                "Unable to Delete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure, a row still marked Deleted is restored with RejectChanges.
            If DataRow IsNot Nothing AndAlso DataRow.RowState = DataRowState.Deleted Then
                DataRow.RejectChanges()
            End If
        Finally
            ' Runs whether the delete succeeded or failed, so the buttons and editor reflect the
            ' result.
            Me.RefreshUI()
        End Try
    End Sub

    Private Sub Save(ByVal IsUpdate As Boolean)
        Dim DataRow As DataRow = Nothing
        ' An update falls back to a new row when there is no current row.
        If IsUpdate AndAlso _Items.CurrentRow IsNot Nothing Then
            DataRow = _Items.CurrentRow
        Else
            DataRow = _Items.CreateNewRow()
        End If
        Try
            Dim ItemLine As New InvoiceLineItem(DataRow)
            ilieMain.SaveTo(ItemLine)
            ' A description is required; if it is Nothing or empty, the save is refused. Edits
            ' that SaveTo made to an attached row are rolled back, and a detached new row is
            ' simply left unused.
            If (ItemLine.Description Is Nothing) OrElse (ItemLine.Description.Length <= 0) Then
                MessageBox.Show("You MUST provide a description.", _
                    "Unable to Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                If DataRow.RowState <> DataRowState.Detached Then
                    DataRow.RejectChanges()
                End If
                ' Nothing else is done in this case, so bail out here.
                Exit Sub
            End If
            ' Persists the row through the shared SaveItem, then makes it the current row.
            IVCollectionBase.SaveItem(DataRow)
            _Items.CurrentRow = DataRow
            ' IIf returns Object, so CType is needed under Option Strict. An update reports
            ' Refresh and a new row reports Add.
            Me.OnCollectionChanged(CType(IIf(IsUpdate, System.ComponentModel.CollectionChangeAction.Refresh, System.ComponentModel.CollectionChangeAction.Add), System.ComponentModel.CollectionChangeAction))
        Catch Exception As Exception
            MessageBox.Show(Exception.Message, _
                "Unable to Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If DataRow.RowState <> DataRowState.Detached Then
                DataRow.RejectChanges()
            End If
        Finally
            Me.RefreshUI()
        End Try
    End Sub

    Private Sub OnCollectionChanged(ByVal Action As System.ComponentModel.CollectionChangeAction)
        RaiseEvent CollectionChanged(Me, New System.ComponentModel.CollectionChangeEventArgs(Action, Nothing))
    End Sub


End Class
End Namespace
