' Resolves a clash between an edited contact and entries already in the global contact list,
' either by company name or by contact name depending on a flag. Display builds the dialog from a
' source contact. On Load, BindGrid fills the grid with matching global entries and
' SetInstructions fills the text and button captions for that mode. Insert adds a new global entry
' from the source contact and saves the collection. Update overwrites the entry selected in the
' grid. Both return OK, while Cancel leaves the list untouched.
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Utilities
Imports DorraNex.Common
Imports BriroZo.UI
Imports DorraNex.Common.Controls
Imports C1.Win.C1FlexGrid
Imports System.Windows.Forms

Namespace Forms
    Public Class GlobalContactListDialog
        ''' <summary>
        ''' The edited contact whose data is copied into the global list; set once in the
        ''' constructor and read by every other method.
        ''' </summary>
        Private InspectionContact As Contact
        ''' <summary>
        ''' True matches and edits Companies by the contact's Company; False matches and edits
        ''' Contacts by the contact's Name.
        ''' </summary>
        Private IsCompanyUpdate As Boolean

        Public Shared Function Display( _
            ByVal Source As Contact, _
            Optional ByVal IsCompany As Boolean = True, _
            Optional ByVal Parent As Form = Nothing) As DialogResult

            ' A null source returns Cancel without creating the form, so the instance methods can
            ' rely on InspectionContact being set.
            If Source Is Nothing Then Return DialogResult.Cancel

            Dim Screen As New GlobalContactListDialog(Source, IsCompany)
            Return BriroZo.Forms.Display(Screen, Parent)
        End Function

        Public Sub New(ByVal Source As Contact, ByVal IsCompany As Boolean)
            InitializeComponent()


            InspectionContact = Source
            IsCompanyUpdate = IsCompany
        End Sub
#Region " Private Methods "

        ''' <summary>
        ''' Shared by the insert and update paths: address and phone numbers come from the edited
        ''' contact, then the item is saved with Save(True).
        ''' </summary>
        Private Sub SaveItemInfo(ByVal Item As AddressableItem)
            Item.Address.CopyFrom(InspectionContact.Address)
            Item.PhoneNumbers.CopyFrom(InspectionContact.PhoneNumbers)
            Item.Save(True)
        End Sub

        ''' <summary>
        ''' Returns Nothing when no row is selected (RowSel below zero); otherwise reads the "key"
        ''' column of the DataRowView that BindGrid's view supplies for that row.
        ''' </summary>
        Private Function GetItemRowKey() As String
            If flexMain.RowSel < 0 Then Return Nothing
            Dim view As DataRowView = _
                    flexMain.Rows(flexMain.RowSel).DataSource

            Return view("key").ToString
        End Function

        Private Sub BindGrid()
            Dim view As DataView
            If IsCompanyUpdate Then
                view = New DataView(MainContactManager.Companies.DataTable)
                ' Quotes are doubled so a name such as O'Brien becomes 'O''Brien' and does not end
                ' the filter's string literal early.
                view.RowFilter = _
                    String.Format("name = '{0}'", Replace(InspectionContact.Company, "'", "''"))

                ' Title and company columns only carry information for contacts, so they are
                ' hidden in company mode.
                flexMain.Cols("title").Visible = False
                flexMain.Cols("company").Visible = False
            Else
                view = _
                    New DataView(MainContactManager.Contacts.DataTable)
                view.RowFilter = _
                    String.Format("name = '{0}'", Replace(InspectionContact.Name, "'", "''"))

                flexMain.Cols("title").Visible = True
                flexMain.Cols("company").Visible = True
            End If

            flexMain.DataSource = view
            flexMain.AutoSizeRows()
        End Sub

        Private Sub SetInstructions()
            If IsCompanyUpdate Then

                lblInstructions.Text = _
                    "One or more companies named " & _
                    InspectionContact.Company & _
                    " already exist in the Global Contact List." & vbCrLf & vbCrLf & _
                    "• If you would like to be update one of these companies, select it from the list and click 'Update Selected Company'" & vbCrLf & _
                    "• If you would like to create a new company in the Global Contact List, click 'Insert New Company'" & vbCrLf & _
                    "• Click 'Cancel' to leave the Global Contact List unchanged"
            Else
                lblInstructions.Text = _
                    "You have updated a contact that also exists in the global contact list. This information is provided below." & vbCrLf & vbCrLf & _
                    "• If you would like to update this contact, click 'Update Selected Contact'" & vbCrLf & _
                    "• If you would like to create a new contact in the Global Contact List, click 'Insert New Contact'" & vbCrLf & _
                    "• Click 'Cancel' to leave the Global Contact List unchanged"
            End If


            ' The designer captions act as format strings, with "Company" or "Contact" filling
            ' their {0} placeholder; the placeholder is consumed, so this runs only once per
            ' instance.
            btnInsert.Text = String.Format(btnInsert.Text, IIf(IsCompanyUpdate, "Company", "Contact"))
            btnUpdate.Text = String.Format(btnUpdate.Text, IIf(IsCompanyUpdate, "Company", "Contact"))
        End Sub

#End Region

#Region " Event Handlers "

        Private Sub frmUpdateConfllict_Load( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load


            BindGrid()
            SetInstructions()

        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            ' Setting DialogResult closes a modally shown form and becomes the value Display
            ' returns.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Sub

        Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsert.Click

            If IsCompanyUpdate Then
                ' Only the company name is given here; address and phones are copied by
                ' SaveItemInfo before the whole Companies collection is saved.
                Dim NewCompany As Company = MainContactManager.Companies.Add(InspectionContact.Company, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                SaveItemInfo(NewCompany)

                MainContactManager.Companies.Save()
            Else
                ' Name and type go to Add, while title and company are set before SaveItemInfo
                ' saves the item.
                Dim NewContact As Contact = MainContactManager.Contacts.Add(InspectionContact.Name, InspectionContact.Type)
                NewContact.Title = InspectionContact.Title
                NewContact.Company = InspectionContact.Company
                SaveItemInfo(NewContact)

                MainContactManager.Contacts.Save()
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Sub

        Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

            If IsCompanyUpdate Then
                ' The target is the entry keyed by the selected grid row. Unlike insert, only the
                ' item's own Save(True) runs here, not the collection's Save.
                Dim Company As Company = MainContactManager.Companies.Item(GetItemRowKey)
                Company.Name = InspectionContact.Company

                SaveItemInfo(Company)
            Else
                Dim UpdatedContact As Contact = MainContactManager.Contacts.Item(GetItemRowKey)
                UpdatedContact.Name = InspectionContact.Name
                UpdatedContact.Title = InspectionContact.Title
                UpdatedContact.Company = InspectionContact.Company

                SaveItemInfo(UpdatedContact)

            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Sub

#End Region

    End Class

End Namespace
