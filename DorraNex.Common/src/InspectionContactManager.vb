' Edits an inspection's contacts: a list bound to the contacts collection picks the current row,
' and a contact editor plus a client-representative checkbox show that row and write changes back
' to it. Loading a selected row happens with dirty tracking off, and validation writes edits back
' only while something is dirty. Saving first pushes pending edits, then saves the collection,
' then copies each contact that has a name or company into the master contacts store and links its
' contact type. The list and editor stay disabled until Contacts is set to a non-empty collection.
Option Compare Text

Imports DorraNex.Common.Enums
Imports DorraNex.Common.DAL.InspectionAccess
Imports DorraNex.Common.Controls
Imports DorraNex.Common.DAL

Public Class InspectionContactManager

#Region "Public Properties"
    ''' <summary>
    ''' Declared WithEvents so that whatever collection is assigned raises CurrentIDChanged into the
    ''' handler below.
    ''' </summary>
    Private WithEvents _Contacts As InspectionContactsCollection

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property Contacts() As InspectionContactsCollection
        Get
            Return _Contacts
        End Get
        Set(ByVal value As InspectionContactsCollection)
            _Contacts = value
            ' The list gets the same collection, so the list and the editor share one current row.
            slMain.Items = _Contacts
        End Set
    End Property
#End Region

#Region "Private Areas"
    Private PreviousContact As DataRow

    Private Function ExtractContactTypeName(ByVal Row As DataRow) As String
        Dim ColumnName As String = "ContactType"
        ' Null types become empty strings, so the list handed to the type dialog has no DBNull
        ' entries.
        Return IIf(Row.IsNull(ColumnName), String.Empty, Row(ColumnName))
    End Function

    Private Sub RefreshUI()
        ' An empty or missing collection disables editing, for example after the last contact is
        ' deleted.
        chkClientRep.Enabled = _
            (_Contacts IsNot Nothing) AndAlso (_Contacts.Count > 0)
        ceMain.Enabled = chkClientRep.Enabled
    End Sub

    Private Sub CreateContact()
        Dim ContactTypes As New List(Of String)(Array.ConvertAll(Of DataRow, String)( _
            _Contacts.DataTable.Select, _
            AddressOf ExtractContactTypeName))

        Dim NewContactType As String = Forms.ContactTypeDialog.Display(ContactTypes, ParentForm)
        ' Nothing means the dialog was cancelled, so no row is added.
        If NewContactType IsNot Nothing Then
            Dim NewRow As InspectionContactsRow = _Contacts.CreateNewRow
            NewRow.ContactType = NewContactType
            _Contacts.AddRow(NewRow)
            ' The new row is saved at once, so it persists even if Save is never called.
            _Contacts.Save()
            _Contacts.CurrentRow = NewRow
        End If

        RefreshUI()
    End Sub

    Private Sub DeleteContact()
        ' The row is deleted only on OK, and the prompt shows the current row's ContactType value.
        If Forms.ConfirmDeleteDialog.Prompt( _
            DirectCast(_Contacts.CurrentRow, DataRow), "ContactType", ParentForm) = Windows.Forms.DialogResult.OK Then
            _Contacts.CurrentRow.Delete()
            _Contacts.Save()
        End If

        RefreshUI()
    End Sub

    Private Sub UpdateContact()
        ' Writing back only when dirty keeps validation events that involve no edit from rewriting
        ' the row.
        If DirtyStateManager.IsDirty AndAlso (_Contacts.CurrentRow IsNot Nothing) Then

            ' Checking the box first clears the flag on every row, so at most one row ends up as
            ' client representative; unchecking clears only the current row.
            If chkClientRep.Checked Then
                For Each Row As InspectionContactsRow In _Contacts.Rows
                    Row.IsClientRepresentative = False
                Next
            End If
            _Contacts.CurrentRow.IsClientRepresentative = chkClientRep.Checked
            ceMain.SaveTo(New Objects.ContactInfo(_Contacts.CurrentRow))
        End If
    End Sub

    Private Sub SaveMasterContacts()

        Dim ContactsToContactTypesTA As New ContactsAccessTableAdapters.ContactsToContactTypesTableAdapter

        Dim MasterContactID As Integer? = Nothing
        Dim MasterContactRow As ContactsAccess.ContactsRow
        Dim ContactSubtypesTA As New ContactsAccessTableAdapters.ContactSubtypesTableAdapter

        Dim cst As ContactsAccess.ContactSubtypesDataTable = ContactSubtypesTA.GetData

        For Each Row As InspectionContactsRow In _Contacts.Rows
            With Row

                'The Contact must have a name or company
                If (Not .Name Is Nothing AndAlso Not .Name.Trim.Length = 0) _
                    OrElse (Not .Company Is Nothing AndAlso Not .Company.Trim.Length = 0) Then
                    'Look for the master row
                    MasterContactID = New ContactsAccessTableAdapters.ContactsTableAdapter().FindByLogicalKey(.Name, .Company)
                    If MasterContactID IsNot Nothing Then
                        Globals.MasterContactsCollection.LoadByID(CType(MasterContactID, Integer), IDTypeEnum.Sibling)
                        MasterContactRow = Globals.MasterContactsCollection.CurrentRow
                    Else
                        'Didn't find the Contact...create a new one
                        MasterContactRow = Globals.MasterContactsCollection.CreateNewRow
                    End If

                    'Update info
                    MasterContactRow.Name = .Name
                    MasterContactRow.Company = .Company
                    MasterContactRow.Photo = .Photo
                    MasterContactRow.VirtualColumnsXML = .VirtualColumnsXML

                    Globals.MasterContactsCollection.Save(MasterContactRow)

                    'Add in the type
                    Dim DR_Type() As ContactsAccess.ContactSubtypesRow
                    ' Single quotes are doubled for the filter syntax, so "Owner's Agent" becomes
                    ' TypeName = 'Owner''s Agent'.
                    Dim FindString As String = String.Format("TypeName = '{0}'", .ContactType.Replace("'", "''"))
                    DR_Type = cst.Select(FindString)
                    ' A link is made only when exactly one subtype matches; zero or several
                    ' matches skip linking.
                    If DR_Type.Length = 1 Then

                        ' Any insert error is swallowed, and the loop goes on with the next
                        ' contact.
                        Try
                            ContactsToContactTypesTA.Insert(MasterContactRow.ID, DR_Type(0).Parent_ID)
                        Catch

                        End Try
                    End If

                End If
            End With
        Next

    End Sub
#End Region

    Public Sub Save()
        Cursor = Global.System.Windows.Forms.Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the save work blocks the UI thread.
        Application.DoEvents()

        ' Editor changes must reach the row before the collection is saved, and the master copy
        ' reads the rows only after that.
        UpdateContact()
        _Contacts.Save()
        SaveMasterContacts()

        RefreshUI()
        Cursor = Global.System.Windows.Forms.Cursors.Default
        Application.DoEvents()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        DirtyStateManager.Link(ceMain.DirtyStateManager)

        RefreshUI()
    End Sub

    Private Sub Contacts_CurrentIDChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles _Contacts.CurrentIDChanged

        ' Tracking is off while the row loads, so filling the checkbox and editor does not mark
        ' the control dirty.
        DirtyStateManager.Enabled = False
        If _Contacts.CurrentRow IsNot Nothing Then
            chkClientRep.Checked = _Contacts.CurrentRow.IsClientRepresentative
            ceMain.LoadFrom(New Objects.ContactInfo(_Contacts.CurrentRow))
        End If
        DirtyStateManager.Enabled = True
    End Sub

    Private Sub chkClientRep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClientRep.CheckedChanged
        ' The control counts as dirty only while the box differs from the stored value, so
        ' toggling it back clears the dirty state.
        DirtyStateManager.IsDirty = chkClientRep.Checked <> _Contacts.CurrentRow.IsClientRepresentative
    End Sub

    Private Sub Details_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceMain.Validated, chkClientRep.Validated
        UpdateContact()
    End Sub

    Private Sub slMain_ToolClicked(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ToolClickedEventArgs) Handles slMain.ToolClicked
        ' Handled is reset for any other tool so the list can process it; Option Compare Text
        ' makes these name matches case-insensitive.
        e.Handled = True

        Select Case e.Tool.Name
            Case "toolNew"
                CreateContact()
            Case "toolDelete"
                DeleteContact()
            Case Else
                e.Handled = False
        End Select
    End Sub

End Class
