' A user control for editing one contact's name, company, title, address and phone numbers. It
' either loads an existing contact or creates a new one in a collection when saved. The event
' handlers set a delete flag and three dirty flags as the user types, clears, or picks a contact
' or company from selector dialogs. SaveContact reads those flags to decide whether to write the
' fields back, delete the contact, or also add entries to the global lists in
' Globals.MainContactManager. Assigning Contact reloads the fields and resets the flags.
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Controls

Public Class ContactEditor
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        _Contact = Nothing
        _ContactList = Nothing
    End Sub

    ''' <summary>
    ''' The flags are reset after RefreshInterface because filling the text boxes raises
    ''' TextChanged, which would otherwise mark a freshly loaded contact as dirty.
    ''' </summary>
    Public Sub New(ByVal Source As Contact)
        MyBase.New()

        InitializeComponent()
        _Contact = Source
        _Contact.CacheUpdates = True
        ' CType passes Nothing through but throws if the containing collection is some other type.
        _ContactList = CType(_Contact.ContainingCollection, ContactsCollection)
        RefreshInterface()
        _IsDirty = False
        _IsContactDirty = False
        _IsCompanyDirty = False
    End Sub

    ''' <summary>
    ''' With no contact yet, SaveContact adds a new one to Source, but only if the fields were
    ''' edited.
    ''' </summary>
    Public Sub New(ByVal Source As ContactsCollection)
        MyBase.New()

        InitializeComponent()
        _Contact = Nothing
        _ContactList = Source
    End Sub

#End Region
    Private _Contact As Contact
    Private _ContactList As ContactsCollection
    ''' <summary>
    ''' Only used as the type argument when SaveContact creates a new contact.
    ''' </summary>
    Private _Type As Integer
    ''' <summary>
    ''' Set by the Clear button, but acted on by SaveContact only when _IsDirty is False.
    ''' </summary>
    Private _IsDelete As Boolean
    Private _IsDirty As Boolean
    ''' <summary>
    ''' When True, SaveContact also copies the contact into the global contact list, or shows the
    ''' dialog if the name is already there.
    ''' </summary>
    Private _IsContactDirty As Boolean
    ''' <summary>
    ''' When True, SaveContact adds the company text to the global company list if no company has
    ''' that trimmed name.
    ''' </summary>
    Private _IsCompanyDirty As Boolean

    Public Property Contact() As Contact
        Get
            Return _Contact
        End Get
        Set(ByVal Value As Contact)
            ' Nothing is ignored, so the current contact and flags stay as they were.
            If Value Is Nothing Then Exit Property
            _Contact = Value
            _Contact.CacheUpdates = True
            _ContactList = CType(_Contact.ContainingCollection, ContactsCollection)
            RefreshInterface()
            _IsDirty = False
            _IsContactDirty = False
            _IsCompanyDirty = False
            _IsDelete = False
        End Set
    End Property

    Public Property ContactList() As ContactsCollection
        Get
            Return _ContactList
        End Get
        Set(ByVal Value As ContactsCollection)
            _ContactList = Value
        End Set
    End Property

    Public Property ContactType() As Integer
        Get
            Return _Type
        End Get
        Set(ByVal Value As Integer)
            _Type = Value
        End Set
    End Property

    Public Sub SaveContact()
        ' Edits take precedence over a pending delete.
        If _IsDirty Then
            If _Contact Is Nothing Then
                ' A new contact is created in _ContactList, which must not be Nothing here, using
                ' the type set through ContactType.
                _Contact = _ContactList.Add(txtContact.Text, _Type)
                _Contact.CacheUpdates = True
            Else
                _Contact.CacheUpdates = True
                _Contact.Name = txtContact.Text
            End If
            _Contact.Company = txtCompany.Text
            _Contact.Title = txtTitle.Text
            aeMain.WriteToAddress(_Contact.Address)
            pneMain.WriteToPhoneNumbers(_Contact.PhoneNumbers, False)
            _Contact.Save(True)

            ' A name that is only whitespace skips the global step. An unmatched trimmed name gets
            ' a new global contact of type -1 copied from this one.
            If _IsContactDirty AndAlso txtContact.Text.Trim.Length > 0 Then
                Dim contacts() As Contact = Globals.MainContactManager.Contacts.FindByName(txtContact.Text.Trim)
                If contacts.GetLength(0) = 0 Then
                    Dim newcontact As Contact = Globals.MainContactManager.Contacts.Add(_Contact.Name, -1)
                    newcontact.CopyValuesFromContact(_Contact)
                    newcontact.Save(True)
                Else
                    Forms.GlobalContactListDialog.Display(_Contact, False, Me.ParentForm)
                End If
            End If
            If _IsCompanyDirty Then
                If txtCompany.Text.Trim.Length > 0 Then
                    Dim companies() As Company = Globals.MainContactManager.Companies.FindByName(txtCompany.Text.Trim)
                    If companies.GetLength(0) = 0 Then
                        ' The company is stored with whatever address and phone values are
                        ' currently shown in the editor.
                        Globals.MainContactManager.Companies.Add(txtCompany.Text, aeMain.StreetAddress, aeMain.City, aeMain.State, aeMain.ZipCode, pneMain.Home, pneMain.Office, pneMain.Mobile, pneMain.Fax)
                        Globals.MainContactManager.Companies.Save()
                    Else
                        Forms.GlobalContactListDialog.Display(_Contact, True, Me.ParentForm)
                    End If
                End If
            End If
            _IsDirty = False
            _IsContactDirty = False
            _IsCompanyDirty = False
        ElseIf _IsDelete AndAlso _Contact IsNot Nothing Then
            _ContactList.Delete(_Contact)
            _Contact = Nothing
        End If
    End Sub

    Private Sub ClearFields()
        txtContact.Text = String.Empty
        txtCompany.Text = String.Empty
        txtTitle.Text = String.Empty
        aeMain.Clear()
        pneMain.Clear()
    End Sub

    Private Sub RefreshInterface()
        If _Contact Is Nothing Then Exit Sub
        txtContact.Text = _Contact.Name
        txtCompany.Text = _Contact.Company
        txtTitle.Text = _Contact.Title
        aeMain.InitFromAddress(_Contact.Address)
        pneMain.InitFromPhoneNumbers(_Contact.PhoneNumbers)
    End Sub

    ''' <summary>
    ''' Copies values into the fields without changing which contact is edited, so the next save
    ''' writes them into _Contact.
    ''' </summary>
    Private Sub RefreshFromContact(ByVal Source As Contact)
        If Source Is Nothing Then Exit Sub
        txtContact.Text = Source.Name
        txtTitle.Text = Source.Title
        txtCompany.Text = Source.Company
        RefreshFromAddressabelItem(Source)
    End Sub

    Private Sub RefreshFromCompany(ByVal Source As Company)
        If Source Is Nothing Then Exit Sub
        txtCompany.Text = Source.Name
        RefreshFromAddressabelItem(Source)
    End Sub

    Private Sub RefreshFromAddressabelItem(ByVal Source As DorraNex.Common.Objects.AddressableItem)
        If Source Is Nothing Then Exit Sub
        aeMain.StreetAddress = Source.Address.Street
        aeMain.City = Source.Address.City
        aeMain.State = Source.Address.State
        aeMain.ZipCode = Source.Address.Zip
        pneMain.Home = Source.PhoneNumbers.Home
        pneMain.Office = Source.PhoneNumbers.Office
        pneMain.Mobile = Source.PhoneNumbers.Mobile
        pneMain.Fax = Source.PhoneNumbers.Fax
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearFields()
        ' The flags are set after ClearFields so the TextChanged events it raises cannot leave the
        ' editor dirty and block the delete.
        _IsDelete = True
        _IsDirty = False
        _IsContactDirty = False
        _IsCompanyDirty = False
    End Sub

    Private Sub cbtnContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtnContacts.Click
        Dim selectedContact As Contact = Forms.ContactSelectorDialog.Display(Me.ParentForm)
        If selectedContact Is Nothing Then Exit Sub

        RefreshFromContact(selectedContact)
        _IsDelete = False
        _IsDirty = True
        ' This overrides the flags that TextChanged set during the refresh.
        _IsContactDirty = False
        _IsCompanyDirty = False
    End Sub

    Private Sub cbtnCompanies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtnCompanies.Click
        Dim selectedCompany As Company = Forms.CompanySelectorDialog.Display(Me.ParentForm)
        If selectedCompany Is Nothing Then Exit Sub

        RefreshFromCompany(selectedCompany)
        _IsDelete = False
        _IsDirty = True
        ' A picked company marks the contact for the global list, but not the company, which was
        ' just chosen from the list.
        _IsContactDirty = True
        _IsCompanyDirty = False
    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged, txtContact.TextChanged, txtCompany.TextChanged, pneMain.TextChanged, aeMain.TextChanged
        _IsDirty = True
        _IsContactDirty = True
        Dim ctlTextBox As Control = CType(sender, Control)
        ' CBool of the length is True for any non-empty company. For example, "A" gives 1, which
        ' is True, and an emptied box gives 0, which is False. Edits to the name or title leave
        ' this flag unchanged.
        If ctlTextBox.Name = "txtCompany" OrElse ctlTextBox.Name = "aeMain" OrElse ctlTextBox.Name = "pneMain" Then _IsCompanyDirty = CBool(txtCompany.Text.Length)
    End Sub
End Class
