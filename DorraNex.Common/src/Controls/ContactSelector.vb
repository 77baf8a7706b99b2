' A Windows Forms control that lists contacts in a grid and filters them through an embedded
' filter control. It also lets the user add, edit, delete and check contacts. Every query result
' replaces the data source of a contacts collection, and that collection's change event rebinds
' the grid and enables the row buttons. Add and edit open an editor dialog, save through the
' shared master collection, rewrite the contact's type links, then re-raise the filter so the grid
' reloads. Selection comes from a checkbox column in multi-select mode, or from the grid's own
' selected row otherwise.
Option Compare Text

Imports Objects = DorraNex.Common.Objects

Namespace Controls
Public Class ContactSelector

    ''' <summary>
    ''' Declared WithEvents so that each replacement of its DataSource raises DataSourceChanged,
    ''' which rebinds the grid.
    ''' </summary>
    Private WithEvents Contacts As New DAL.ContactsAccess.ContactsCollection(False)
    Private _DefaultContactTypeFilter As String = String.Empty
    ''' <summary>
    ''' Backs AllowMultipleSelections and gates every checkbox-based command.
    ''' </summary>
    Private _AllowMultiSelect As Boolean = True

#Region "Events"

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        ' Turned off so that only the designer-defined columns, including the checkbox column,
        ' appear.
        grdContacts.AutoGenerateColumns = False
        grdContacts.DataSource = Contacts

        BriroZo.Utils.UI.Toolbars.MakeControlToolbar(stripOptions)

        Dim TypeFilter As String = MainFilter.ContactType
        ' An empty type is turned into Nothing, so the adapter gets the same value as for the
        ' three unused criteria.
        If String.IsNullOrEmpty(TypeFilter) Then TypeFilter = Nothing
        Contacts.DataSource = Contacts.TableAdapter.GetFilteredData(Nothing, Nothing, Nothing, TypeFilter)

    End Sub

    Private Sub Contacts_DataSourceChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles Contacts.DataSourceChanged
        ' Mono's grid keeps blank cells for a table set after it was bound, so it is bound again.
        grdContacts.DataSource = Nothing
        grdContacts.DataSource = Contacts
        ' Update and delete act on a grid row, so they are disabled while the list is empty.
        Dim CanModify As Boolean = (Contacts.Count > 0)
        btnUpdate.Enabled = CanModify
        btnDelete.Enabled = CanModify
    End Sub

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles _
        btnAddNew.Click, btnUpdate.Click, btnDelete.Click, _
        btnSelect.Click, btnDeselect.Click
        ' Select Case True runs the first branch whose identity test matches the sender.
        Select Case True
            Case Sender Is btnAddNew : CreateContact()
            Case Sender Is btnUpdate : UpdateContact()
            Case Sender Is btnDelete : DeleteContact()
            ' In single-select mode the checkbox column is hidden, so select and deselect do
            ' nothing.
            Case Sender Is btnSelect : If _AllowMultiSelect Then SetAllSelection(True)
            Case Sender Is btnDeselect : If _AllowMultiSelect Then SetAllSelection(False)
        End Select
    End Sub

    Private Sub grdContacts_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContacts.CellDoubleClick
        ' Double-clicking on a checkbox row toggles the "selection" state as a shortcut in lieu of clicking the checkbox
        If _AllowMultiSelect Then
            ' A RowIndex of -1 means the header row was double-clicked, which has no checkbox to
            ' toggle.
            If e.RowIndex < 0 Then Exit Sub
            ToggleSelection(grdContacts.Rows(e.RowIndex))
        End If
    End Sub

    Private Sub MainFilter_FilterRequested(ByVal sender As Object, ByVal e As ContactSelectorFilter.FilterRequestedEventArgs) Handles MainFilter.FilterRequested
        Contacts.DataSource = Contacts.TableAdapter.GetFilteredData(e.ContactName, e.JobTitle, e.ContactCompany, e.ContactType)
    End Sub

#End Region

#Region "Helper Methods"

    ''' <summary>
    ''' Single quotes are doubled for the DataTable.Select expression, so types {"Client","O'Neil"}
    ''' give TypeName IN('Client','O''Neil'). Names with no matching type row are dropped. All
    ''' existing links are deleted before one link per matched type is inserted, so the stored set
    ''' matches the list exactly.
    ''' </summary>
    Private Sub SetContactTypes(ByVal CI As Objects.ContactInfo)
        ' Set the parent contact types
        Dim ContactTypeFilter As String = String.Format("TypeName IN('{0}')", (String.Join("','", Array.ConvertAll(CI.ContactTypes, Function(T As String) T.Replace("'", "''")))))
        Dim ContactTypeAdapter As New DAL.ContactsAccessTableAdapters.ContactTypesTableAdapter()
        Dim ContactTypesToUse As DAL.ContactsAccess.ContactTypesRow() = ContactTypeAdapter.GetData.Select(ContactTypeFilter)

        Dim CttAdapt As New DAL.ContactsAccessTableAdapters.ContactsToContactTypesTableAdapter
        CttAdapt.DeleteForContact(CI.ID)

        For Each ContactTypeToUse As DAL.ContactsAccess.ContactTypesRow In ContactTypesToUse
            CttAdapt.Insert(CI.ID, ContactTypeToUse.ID)
        Next ContactTypeToUse
    End Sub

    Private Sub CreateContact()
        Dim Contact As New Objects.ContactInfo(Globals.MasterContactsCollection.CreateNewRow)
        If Forms.ContactEditorDialog.Display(Contact, Me.ParentForm) = Windows.Forms.DialogResult.OK Then
            Globals.MasterContactsCollection.Save(Contact.DataRow)
            ' Runs after Save because the type links are keyed by the contact's ID.
            SetContactTypes(Contact)
            ' Re-runs the current filter so the grid shows the saved changes.
            MainFilter.OnFilterRequested()
        End If
    End Sub

    Private Sub UpdateContact()
        ' Uses the grid's first selected row. The contact's current type names are loaded into
        ' ContactTypes so the editor starts from them.
        Dim Contact As New Objects.ContactInfo(ExtractContact(grdContacts.SelectedRows(0)))
        Dim ContactTypeNames As New List(Of String)

        Dim ContactTypeAdapter As New DAL.ContactsAccessTableAdapters.ContactTypesTableAdapter
        For Each ContactType As DAL.ContactsAccess.ContactTypesRow In ContactTypeAdapter.GetDataByContact(Contact.ID)
            ContactTypeNames.Add(ContactType.TypeName)
        Next ContactType

        Contact.ContactTypes = ContactTypeNames.ToArray

        If Forms.ContactEditorDialog.Display(Contact, Me.ParentForm) = Windows.Forms.DialogResult.OK Then
            Globals.MasterContactsCollection.Save(Contact.DataRow)
            SetContactTypes(Contact)
            MainFilter.OnFilterRequested()
        End If
    End Sub

    Private Sub DeleteContact()
        Dim C As DAL.ContactsAccess.ContactsRow = ExtractContact(grdContacts.SelectedRows(0))
        ' The delete dialog works on the collection rather than a row, so its CurrentRow is first
        ' moved to the row with the same ID.
        Globals.MasterContactsCollection.CurrentRow = Globals.MasterContactsCollection.FindRow("ID", C.ID)
        Forms.ConfirmDeleteDialog.Prompt(Globals.MasterContactsCollection, "Name", Me.ParentForm)
        ' Refreshes whatever the dialog's outcome.
        MainFilter.OnFilterRequested()
    End Sub

    Private Function ExtractContact(ByVal Row As DataGridViewRow) As DAL.ContactsAccess.ContactsRow
        ' Bound grid rows wrap a DataRowView, which is unwrapped to the typed contacts row.
        Return CType(DirectCast(Row.DataBoundItem, DataRowView).Row, DAL.ContactsAccess.ContactsRow)
    End Function

    Private Sub SetAllSelection(ByVal IsSelected As Boolean)
        For Each R As DataGridViewRow In grdContacts.Rows
            SetSelection(R, IsSelected)
        Next R
    End Sub

    Private Sub SetSelection(ByVal Row As DataGridViewRow, ByVal IsSelected As Boolean)
        GetCheckboxCell(Row).Value = IsSelected
    End Sub

    Private Sub ToggleSelection(ByVal Row As DataGridViewRow)
        With GetCheckboxCell(Row)
            .Value = Not .Value
        End With
    End Sub

    Private Function IsSelected(ByVal Row As DataGridViewRow) As Boolean
        Return CBool(GetCheckboxCell(Row).Value)
    End Function

    Private Function GetCheckboxCell(ByVal Row As DataGridViewRow) As DataGridViewCheckBoxCell
        ' The cell is looked up by column name, so reordering the columns does not break it.
        Return CType(Row.Cells(colSelected.Name), DataGridViewCheckBoxCell)
    End Function

    ''' <summary>
    ''' Collects checked rows in grid order. The result is empty if none are checked.
    ''' </summary>
    Private Function GetSelectedRows() As List(Of DataGridViewRow)
        Dim R As New List(Of DataGridViewRow)
        For Each I As DataGridViewRow In grdContacts.Rows
            If (IsSelected(I)) Then R.Add(I)
        Next I
        Return R
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' The setter shows or hides both buttons and the checkbox column together, so the UI matches
    ''' the mode.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AllowMultipleSelections() As Boolean
        Get
            Return _AllowMultiSelect
        End Get
        Set(ByVal Value As Boolean)
            _AllowMultiSelect = Value

            With btnSelect
                .Visible = _AllowMultiSelect
            End With

            With btnDeselect
                .Visible = _AllowMultiSelect
            End With

            grdContacts.Columns(colSelected.Name).Visible = _AllowMultiSelect
        End Set
    End Property

    ''' <summary>
    ''' The getter reads the filter's live value, so it reflects later user edits. The setter also
    ''' reloads the grid at once.
    ''' </summary>
    Public Property DefaultContactTypeFilter() As String
        ' Used to set a default filter on the contact type combobox and automatically
        ' filter the contacts shown to that contact type
        Get
            Return MainFilter.ContactType
        End Get
        Set(ByVal Value As String)
            MainFilter.ContactType = Value
            Contacts.DataSource = Contacts.TableAdapter.GetFilteredData(Nothing, Nothing, Nothing, Value)
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always) _
    , System.ComponentModel.Browsable(False) _
    , System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden) _
    > _
    Public ReadOnly Property SelectedContacts() As DAL.ContactsAccess.ContactsRow()
        Get
            ' Returns an empty array when nothing is loaded, or in single-select mode when no row
            ' is highlighted.
            If Contacts.Count = 0 OrElse (Not _AllowMultiSelect AndAlso grdContacts.SelectedRows.Count = 0) Then
                Return New DAL.ContactsAccess.ContactsRow(-1) {}
            Else
                If Not _AllowMultiSelect Then
                    Dim Retval As New List(Of DAL.ContactsAccess.ContactsRow)
                    Retval.Add(ExtractContact(grdContacts.SelectedRows(0)))
                    Return Retval.ToArray
                Else
                    ' Each checked grid row is unwrapped to its contacts row, in grid order.
                    Return GetSelectedRows.ConvertAll(Of DAL.ContactsAccess.ContactsRow)(AddressOf ExtractContact).ToArray
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property DisplayedContacts() As DataTable
        Get
            ' Holds the most recent query result set by a filter or by DefaultContactTypeFilter.
            Return Contacts.DataSource
        End Get
    End Property

#End Region

End Class
End Namespace
