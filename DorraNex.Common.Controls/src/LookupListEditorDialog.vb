' Shows a modal dialog for editing a lookup list through an embedded editor, and returns the item
' chosen when the user closes it with Done. Display builds the dialog and shows it through
' BriroZo.Forms.Display. On Done, the editor's contents are copied back into the list and saved.
' Window size and location are restored when the dialog is built and stored again when it closes.
Imports DorraNex.Common.Objects
Imports BriroZo
Imports WindowStateManager = BriroZo.Utils.UI.Forms.WindowStateManager

Public Class LookupListEditorDialog

	Public ReadOnly LookupList As LookupList

	''' <summary>
	''' Returns Nothing on Cancel or on any result other than OK. SelectedItem is read inside the
	''' Using block, before the dialog and its editor are disposed.
	''' </summary>
	Public Shared Function Display(ByVal LookupList As LookupList, Optional ByVal ParentForm As Form = Nothing, Optional ByVal PreSelectedItem As String = Nothing) As String
		Using Dialog As LookupListEditorDialog = New LookupListEditorDialog(LookupList, PreSelectedItem)
			If BriroZo.Forms.Display(Dialog, ParentForm) = DialogResult.OK Then
				Return Dialog.SelectedItem
			Else
				Return Nothing
			End If
		End Using
	End Function


	Private Sub New(ByVal LookupList As LookupList, Optional ByVal PreSelectedItem As String = Nothing)
		MyBase.New()

		InitializeComponent()

		Me.SelectedItem = PreSelectedItem

		' This keeps the editor usable when a saved window size is smaller than this.
		Me.MinimumSize = New System.Drawing.Size(200, 275)

		Me.LookupList = LookupList
		Me.Text = " Edit " + LookupList.LookupTypeName

		lleMain.InitFrom(LookupList, PreSelectedItem)

		WindowStateManager.Load(Me, WindowStateManager.WindowStateSaveType.SizeAndLocationOnly, True)
	End Sub

	Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = DialogResult.Cancel
	End Sub

	Private Sub btnDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.Click
		' The list is copied and saved before DialogResult is set. If Save throws, the dialog
		' stays open and Display never sees OK.
		lleMain.CopyTo(LookupList, False)
		LookupList.Save()
		Me.DialogResult = DialogResult.OK
	End Sub

	Public Property SelectedItem() As String
		Get
			Return lleMain.SelectedItem
		End Get
		Set(ByVal Value As String)
			lleMain.SelectedItem = Value
		End Set
	End Property

	Private Sub LookupListEditorForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		WindowStateManager.Save(Me)
	End Sub
End Class
