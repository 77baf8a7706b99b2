' Lets the user pick or delete a company from a grid bound to the shared company table. Callers go
' through Display, which shows the dialog modally and reads SelectedCompany once it closes. The
' Close and Submit buttons only set DialogResult, while Delete asks for confirmation, removes the
' selected company and saves at once.
Imports System
Imports System.Windows.Forms

Imports C1.Win.C1FlexGrid

Imports DorraNex.Common.Interfaces
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Utilities

Imports BriroZo.Forms
 
Namespace Forms

Public Class CompanySelectorDialog


	' ================================================================================
	' Dialog builder
	'
	' ================================================================================
	Public Shared Function Display(ByVal Parent As Form) As Company

		Dim frm As CompanySelectorDialog = New CompanySelectorDialog()
		Dim res As DialogResult = BriroZo.Forms.Display(frm, Parent)

		' Only Cancel yields Nothing; any other result returns whatever row is selected.
		If res = DialogResult.Cancel Then Return Nothing

		Return frm.SelectedCompany

	End Function
	
	
	''' <summary>
	''' Private, so Display is the only way to create the dialog from outside.
	''' </summary>
	Private Sub New()	
		MyBase.New
		InitializeComponent()		
	End Sub

	
	Private Sub frmContactSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		flexMain.DataSource = Globals.MainContactManager.Companies.DataTable
		flexMain.AutoSizeRows()
		
	End Sub 


	Private Sub flexMain_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles flexMain.SelChange

		' The row count includes fixed rows, so with a single header row a count of 1 means no
		' companies, and both actions stay disabled.
		btnDelete.Enabled = (flexMain.Rows.Count > 1)
		btnSubmit.Enabled = (flexMain.Rows.Count > 1)

	End Sub


	' ================================================================================
	' btnClose click
	'
	' ================================================================================
	Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

		Me.DialogResult = DialogResult.Cancel

	End Sub


	' ================================================================================
	' btnSubmit click
	'
	' ================================================================================
	Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

		Me.DialogResult = DialogResult.OK

	End Sub
	
	
	' ================================================================================
	' btnDelete click
	'
	' ================================================================================
	Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

		Dim msg As String = "This action can not be undone. Continue anyway?"
		Dim cap As String = "Confirm Delete"

		If MessageBox.Show(msg, cap, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
			Exit Sub
		End If

		' The company is resolved from the current selection before deletion, then the whole
		' collection is saved.
		Globals.MainContactManager.Companies.Delete(SelectedCompany)
		Globals.MainContactManager.Companies.Save()

	End Sub


	' ================================================================================
	' SelectedCompany
	'
	' ================================================================================
	Public ReadOnly Property SelectedCompany As Company
		Get

			' A negative RowSel means nothing is selected.
			If flexMain.RowSel < 0 Then Return Nothing

			Dim dr As DataRowView = CType(flexMain.Rows(flexMain.RowSel).DataSource, DataRowView)
			' The row's "key" column is converted to text and used to fetch the matching Company
			' from the collection.
			Return Globals.MainContactManager.Companies.Item(dr("key").ToString())

		End Get
	End Property


End Class 

End Namespace
