Option Compare Text

Namespace Forms
    ''' <summary>
    ''' The contact directory (ContactSelector) in a dialog; SelectedContact is the highlighted
    ''' contact when the dialog closes with OK.
    ''' </summary>
    Public Class ContactSelectorDialog
        Inherits Form

        Private ReadOnly Selector As New Controls.ContactSelector
        Private ReadOnly btnOK As New Button
        Private ReadOnly btnCancel As New Button

        Public Sub New(ByVal ButtonMode As BaseForms.ItemEditDialogBase.DialogButtonMode)
            MyBase.New()
            Text = " Contacts"
            ClientSize = New Size(640, 460)
            StartPosition = FormStartPosition.CenterParent
            Selector.Dock = DockStyle.Fill
            ' One contact is chosen: the highlighted row.
            Selector.AllowMultipleSelections = False
            Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
            btnCancel.Text = "Cancel"
            btnCancel.DialogResult = DialogResult.Cancel
            btnOK.DialogResult = DialogResult.OK
            If ButtonMode = BaseForms.ItemEditDialogBase.DialogButtonMode.Continue Then
                ' A directory opened only to be browsed closes with one button.
                btnOK.Text = "Continue"
                Buttons.Controls.Add(btnOK)
            Else
                btnOK.Text = "OK"
                Buttons.Controls.AddRange(New Control() {btnCancel, btnOK})
            End If
            AcceptButton = btnOK
            CancelButton = If(ButtonMode = BaseForms.ItemEditDialogBase.DialogButtonMode.Continue, btnOK, btnCancel)
            Controls.Add(Selector)
            Controls.Add(Buttons)
        End Sub

        Public ReadOnly Property SelectedContact() As Objects.ContactInfo
            Get
                Dim Rows As DAL.ContactsAccess.ContactsRow() = Selector.SelectedContacts
                If Rows Is Nothing OrElse Rows.Length = 0 Then Return Nothing
                Return New Objects.ContactInfo(Rows(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A ContactEditor in a dialog: the contact is loaded into it and written back only on OK.
    ''' </summary>
    Public Class ContactEditorDialog
        Inherits Form

        Private ReadOnly Editor As New Controls.ContactEditor

        Public Shared Function Display(ByVal Contact As Objects.ContactInfo, ByVal ParentForm As Form) As DialogResult
            Using dlg As New ContactEditorDialog
                dlg.Editor.LoadFrom(Contact)
                Dim Result As DialogResult = BriroZo.Utils.UI.Forms.Display(dlg, ParentForm)
                If Result = DialogResult.OK Then dlg.Editor.SaveTo(Contact)
                Return Result
            End Using
        End Function

        Private Sub New()
            MyBase.New()
            Text = " Contact"
            StartPosition = FormStartPosition.CenterParent
            Editor.ShowChooser = False
            Editor.ShowSaveCancel = False
            Editor.ShowTypes = True
            Editor.Dock = DockStyle.Fill
            ClientSize = New Size(Math.Max(Editor.Width, 420), Editor.Height + 36)
            Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
            Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Buttons.Controls.AddRange(New Control() {btnCancel, btnOK})
            AcceptButton = btnOK
            CancelButton = btnCancel
            Controls.Add(Editor)
            Controls.Add(Buttons)
        End Sub
    End Class

    ''' <summary>
    ''' Asks for a contact type (from the ContactTypes table) that is not yet among ContactTypes;
    ''' returns its name, or Nothing on cancel.
    ''' </summary>
    Public Class ContactTypeDialog
        Inherits Form

        Private ReadOnly cboType As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Top}

        Public Shared Function Display(ByVal ContactTypes As List(Of String), ByVal ParentForm As Form) As String
            Using dlg As New ContactTypeDialog
                For Each Row As DAL.ContactsAccess.ContactTypesRow In New DAL.ContactsAccessTableAdapters.ContactTypesTableAdapter().GetData()
                    If Not ContactTypes.Contains(Row.TypeName) Then dlg.cboType.Items.Add(Row.TypeName)
                Next
                If dlg.cboType.Items.Count > 0 Then dlg.cboType.SelectedIndex = 0
                If BriroZo.Utils.UI.Forms.Display(dlg, ParentForm) = DialogResult.OK AndAlso dlg.cboType.SelectedItem IsNot Nothing Then
                    Return CStr(dlg.cboType.SelectedItem)
                End If
                Return Nothing
            End Using
        End Function

        Private Sub New()
            MyBase.New()
            Text = " Add Contact"
            StartPosition = FormStartPosition.CenterParent
            FormBorderStyle = FormBorderStyle.FixedDialog
            MinimizeBox = False
            MaximizeBox = False
            ClientSize = New Size(300, 90)
            Dim lbl As New Label With {.Text = "Contact type:", .Dock = DockStyle.Top, .Height = 22}
            Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
            Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Buttons.Controls.AddRange(New Control() {btnCancel, btnOK})
            AcceptButton = btnOK
            CancelButton = btnCancel
            Controls.Add(cboType)
            Controls.Add(lbl)
            Controls.Add(Buttons)
        End Sub
    End Class

    ''' <summary>
    ''' Referral marketing (DorraNex.Residential.Desktop InspectionList's menu item, shown only with the Debug menu): the
    ''' contact directory, opened to be browsed.
    ''' </summary>
    Public Class ContactMarketingDialog
        Public Shared Function Display(ByVal ParentForm As Form) As DialogResult
            Using dlg As New ContactSelectorDialog(BaseForms.ItemEditDialogBase.DialogButtonMode.Continue)
                dlg.Text = " Referral Marketing"
                Return BriroZo.Utils.UI.Forms.Display(dlg, ParentForm)
            End Using
        End Function
    End Class
End Namespace
