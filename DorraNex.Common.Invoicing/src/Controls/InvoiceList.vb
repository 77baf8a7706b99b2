' Shows an invoice collection in a grid and lets the user create, edit or delete invoices through
' buttons. Setting the Invoices property stores the collection and recomputes which controls are
' enabled, while OnLoad binds the grid to whatever collection is stored when the control loads.
' Each button click runs its action and then recomputes the enabled state. After each binding
' pass, the total and paid cells of every grid row are filled from that row's invoice.
Option Compare Text

Imports DorraNex.Common.Invoicing.DAL
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess
Imports DorraNex.Common.Invoicing.Forms

Namespace Controls
Public Class InvoiceList
	Inherits System.Windows.Forms.UserControl

#Region "Constructor"
	Public Sub New()
		MyBase.New()

		InitializeComponent()

		' No collection has been assigned yet, so the grid and all three buttons start disabled.
		UpdateUI()
	End Sub
#End Region

#Region "OnLoad[abstract]"
	Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
		MyBase.OnLoad(e)

		' Notes: 
		'	unfortunately this can NOT be done at design-time


		Me.grdMain.AutoGenerateColumns = False
		' With column generation off, only designer-defined columns appear, and binding raises
		' DataBindingComplete to fill the computed cells.
		Me.grdMain.DataSource = Me.p_Invoices
	End Sub
#End Region

#Region "Private Members"
	Private p_Invoices As InvoicesCollection
#End Region

#Region "UpdateUI"
	Private Sub UpdateUI()
		Dim HasCollection As Boolean
		Dim HasData As Boolean
		Dim HasSelection As Boolean

		HasCollection = (Not Me.Invoices Is Nothing)

		Me.btnCreate.Enabled = HasCollection

		HasData = (HasCollection AndAlso (Me.Invoices.Count > 0))

		Me.grdMain.Enabled = HasData

		' Update and delete need both data and a selected row, so three invoices with nothing
		' selected leaves them disabled.
		HasSelection = ((Me.grdMain.SelectedRows IsNot Nothing) AndAlso (Me.grdMain.SelectedRows.Count > 0))

		Me.btnUpdate.Enabled = (HasData AndAlso HasSelection)
		Me.btnDelete.Enabled = (HasData AndAlso HasSelection)
	End Sub
#End Region

#Region "CreateInvoice"
	Private Sub CreateInvoice()
		InvoiceEditorDialog.Display(Me.Invoices.CreateNewRow)
	End Sub
#End Region

#Region "UpdateInvoice"
	Private Sub UpdateInvoice()
		InvoiceEditorDialog.Display(Me.Invoices.CurrentRow)
	End Sub
#End Region

#Region "DeleteInvoice"
	Private Sub DeleteInvoice()
		If MsgBox("This can NOT be undone. Continue?", MsgBoxStyle.YesNo, "Confirmation Required") = MsgBoxResult.Yes Then
			Dim oInvoice As InvoicesRow

			oInvoice = Me.Invoices.CurrentRow

			' The row is only marked deleted here, and the adapter's Update then writes that
			' change.
			oInvoice.Delete()

			Me.Invoices.TableAdapter.Update(oInvoice)
		End If
	End Sub
#End Region

#Region "Invoices"
	Public Property Invoices() As InvoicesCollection
		Get
			Return p_Invoices
		End Get
		Set(ByVal value As InvoicesCollection)
			p_Invoices = value

			UpdateUI()
		End Set
	End Property
#End Region

#Region "grdMain.DataBindingComplete"
	Private Sub grdMain_DataBindingComplete(ByVal Sender As Object, ByVal E As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles grdMain.DataBindingComplete
		Dim oGridRow As DataGridViewRow
		Dim oRow As InvoicesRow

		For Each oGridRow In Me.grdMain.Rows
			' DataBoundItem is used late-bound, and its Row is taken as an InvoicesRow.
			oRow = oGridRow.DataBoundItem.Row

			With oGridRow
				.Cells(Me.colTotal.Name).Value = oRow.GrandTotal
				.Cells(Me.colPaid.Name).Value = oRow.InvoiceIsPaid
			End With
		Next
	End Sub
#End Region

#Region "grdMain.SelectionChanged"
	Private Sub grdMain_SelectionChanged(ByVal Sender As System.Object, ByVal E As System.EventArgs) Handles grdMain.SelectionChanged
		UpdateUI()
	End Sub
#End Region

#Region "Button.Click"
	Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnCreate.Click, btnDelete.Click, btnUpdate.Click
		' Select Case True runs the first branch whose sender comparison is true.
		Select Case True
			Case (Sender Is Me.btnCreate)
				CreateInvoice()

			Case (Sender Is Me.btnUpdate)
				UpdateInvoice()

			Case (Sender Is Me.btnDelete)
				DeleteInvoice()
		End Select

		' Runs after every action, so the enabled state reflects rows that were added or removed.
		UpdateUI()
	End Sub
#End Region
End Class
End Namespace
