' A user control that edits one ContactInfo. LoadFrom copies the contact's data-row fields, notes,
' address, phone columns, photo and, when shown, contact types into child editors, and SaveTo
' copies them back in the same order. Dirty tracking runs through DirtyStateManager: child
' managers are linked on load, tracking is switched off while LoadFrom fills the controls, and
' notes, photo and chooser changes set IsDirty. The Save and Cancel buttons only raise events, so
' the host decides when to call SaveTo.
Option Compare Text

Imports System.Windows.Forms
Imports System.ComponentModel
Imports BriroZo.Components
Imports BriroZo.Utils
Imports BriroZo.Forms
Imports BriroZo.Controls

Imports DorraNex.Common.Forms
Imports DorraNex.Common.Forms.BaseForms
Imports DorraNex.Common.Objects

Namespace Controls
Public Class ContactEditor

#Region "Public Events"
    ''' <summary>
    ''' Raised only by the Save button; the control writes nothing itself, so a handler that wants
    ''' the edits must call SaveTo.
    ''' </summary>
    Public Event SaveRequested As EventHandler
    Protected Friend Sub OnSaveRequested()
        RaiseEvent SaveRequested(Me, EventArgs.Empty)
    End Sub
    Public Event CancelRequested As EventHandler
    Protected Friend Sub OnCancelRequested()
        RaiseEvent CancelRequested(Me, EventArgs.Empty)
    End Sub
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Kept apart from grpTypes.Visible, which reads False until the editor is on screen, so that
    ''' ContactEditorDialog's LoadFrom before showing and SaveTo after closing carry the types.
    ''' </summary>
    Private _ShowTypes As Boolean = True
    <DefaultValue(True)> _
    Public Property ShowTypes() As Boolean
        Get
            Return _ShowTypes
        End Get
        Set(ByVal value As Boolean)
            _ShowTypes = value
            grpTypes.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike ShowTypes, this reads btnChoose.Visible directly, so it can report False before the
    ''' control is on screen even after being set True.
    ''' </summary>
    <DefaultValue(True)> _
    Public Property ShowChooser() As Boolean
        Get
            Return btnChoose.Visible
        End Get
        Set(ByVal value As Boolean)
            btnChoose.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' One flag drives both buttons; the getter returns the stored value rather than either
    ''' button's Visible.
    ''' </summary>
    Private _ShowSaveCancel As Boolean = True
    <DefaultValue(True)> _
    Public Property ShowSaveCancel() As Boolean
        Get
            Return _ShowSaveCancel
        End Get
        Set(ByVal value As Boolean)
            _ShowSaveCancel = value
            btnSave.Visible = _ShowSaveCancel
            btnCancel.Visible = _ShowSaveCancel
        End Set
    End Property

#Region "Property AutoUpdateLabel (Boolean)"

    ''' <summary>
    ''' When True, LoadFrom builds the group title from the contact; when False it uses LabelText.
    ''' Changing it alone does not refresh grpMain until the next LoadFrom or LabelText set.
    ''' </summary>
    Private _AutoUpdateLabel As Boolean = True
    <DefaultValue(True)> _
    Public Property AutoUpdateLabel() As Boolean
        Get
            Return _AutoUpdateLabel
        End Get
        Set(ByVal value As Boolean)
            _AutoUpdateLabel = value
        End Set
    End Property

#End Region

#Region "Property LabelText (String)"

    Private _LabelText As String = "Contact Details"
    <DefaultValue("Contact Details")> _
    Public Property LabelText() As String
        Get
            Return _LabelText
        End Get
        Set(ByVal value As String)
            _LabelText = value
            ' While AutoUpdateLabel is True the text is only stored, because the next LoadFrom
            ' overwrites the title anyway.
            If Not AutoUpdateLabel Then
                grpMain.Text = _LabelText
            End If
        End Set
    End Property

#End Region


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Runs once when the control first loads; the Enabled switch in LoadFrom and the IsDirty
        ' settings below all act on this same manager.
        With DirtyStateManager
            .Link(mfeGeneral.DirtyStateManager)
            .Link(mfeEmail.DirtyStateManager)
            .Link(aeMain.DirtyStateManager)
            .Link(peMain.DirtyStateManager)
            .Link(plMain.DirtyStateManager)
        End With
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        MyBase.OnValidated(e)
    End Sub


    Public Sub LoadFrom(ByVal Contact As ContactInfo)
        ' A Nothing contact leaves every control and the dirty state unchanged.
        If Contact Is Nothing Then Exit Sub

        ' Tracking is off while the controls are filled, so loading a contact does not count as an
        ' edit.
        DirtyStateManager.Enabled = False
        With Contact
            ' Field names come from the contact and must be set before ReadFrom, so the same
            ' editor can serve contacts whose columns differ.
            mfeGeneral.UpdateDataFields(New String() {.NameField, .JobTitleField, .CompanyField})
            mfeGeneral.ReadFrom(.DataRow)
            mfeEmail.UpdateDataFields(New String() {.Email1Field, .Email2Field})
            mfeEmail.ReadFrom(.DataRow)

            ebNotes.RichText = .Notes
            If AutoUpdateLabel Then
                Dim tmpTitle = "Contact"
                ' Example: with types hidden and a ContactType column holding "Supplier", the
                ' title becomes "Supplier Details"; otherwise it is "Contact Details".
                If Not ShowTypes AndAlso .DataRow.Table.Columns.Contains("ContactType") Then
                    tmpTitle = CStr(.DataRow("ContactType"))
                End If
                grpMain.Text = String.Format("{0} Details", tmpTitle)
            Else
                grpMain.Text = _LabelText
            End If
            aeMain.LoadFrom(.Address)

            ' The five phone column names are assigned before InitFromDataRow reads the row.
            peMain.BusinessField = .PhoneBusinessField
            peMain.FaxField = .PhoneFaxField
            peMain.HomeField = .PhoneHomeField
            peMain.MobileField = .PhoneMobileField
            peMain.OtherField = .PhoneOtherField
            peMain.InitFromDataRow(.DataRow)

            MainImageSelector.Image = .Photo
        End With

        If ShowTypes Then
            LoadContactTypes(Contact)
        End If
        DirtyStateManager.Enabled = True
    End Sub

    Private Sub LoadContactTypes(ByVal Contact As ContactInfo)
        If Not ShowTypes Then Exit Sub
        ' The preset list is rebuilt from the ContactTypes table on every load, then the contact's
        ' own types are selected from it.
        Dim Types = New DorraNex.Common.DAL.ContactsAccessTableAdapters.ContactTypesTableAdapter().GetData
        Dim TypeNames As New List(Of String)
        For Each t As DorraNex.Common.DAL.ContactsAccess.ContactTypesRow In Types.Rows
            TypeNames.Add(t.TypeName)
        Next
        plMain.PresetItems = TypeNames.ToArray
        plMain.SelectedItems = Contact.ContactTypes

    End Sub

    Public Sub SaveTo(ByVal Contact As ContactInfo)
        With Contact
            ' The field names are reapplied before WriteTo, so saving into a different contact
            ' than was loaded writes to that contact's columns.
            mfeGeneral.UpdateDataFields(New String() {.NameField, .JobTitleField, .CompanyField})
            mfeGeneral.WriteTo(.DataRow)
            mfeEmail.UpdateDataFields(New String() {.Email1Field, .Email2Field})
            mfeEmail.WriteTo(.DataRow)
            .Notes = ebNotes.RichText
            aeMain.SaveTo(.Address)

            peMain.BusinessField = .PhoneBusinessField
            peMain.FaxField = .PhoneFaxField
            peMain.HomeField = .PhoneHomeField
            peMain.MobileField = .PhoneMobileField
            peMain.OtherField = .PhoneOtherField
            peMain.WriteToDataRow(.DataRow)

            .Photo = MainImageSelector.Image
            ' With types hidden the contact's existing ContactTypes are left as they were.
            If ShowTypes Then .ContactTypes = plMain.SelectedItems

        End With
    End Sub

    Private Sub ChooseContact()
        Dim csd As New ContactSelectorDialog(ItemEditDialogBase.DialogButtonMode.OkCancel)
        If BriroZo.Utils.UI.Forms.Display(csd, ParentForm) = DialogResult.OK Then
            LoadFrom(csd.SelectedContact)
            ' LoadFrom leaves the editor clean; a chosen contact is a change to be saved.
            DirtyStateManager.IsDirty = True
        End If

    End Sub
    ''' <summary>
    ''' Only the controls are reset; no contact is touched until SaveTo, and dirty tracking stays
    ''' on.
    ''' </summary>
    Private Sub ClearAllFields()
        mfeGeneral.ResetText()
        mfeEmail.ResetText()
        aeMain.ResetText()
        peMain.ResetText()
        ebNotes.ResetText()
        MainImageSelector.Image = Nothing
        If ShowTypes Then plMain.SelectedItems = Nothing
    End Sub

    ''' <summary>
    ''' Only the notes box is handled here; the other child editors report through the managers
    ''' linked in OnLoad.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles _
    ebNotes.TextChanged
        DirtyStateManager.IsDirty = True
    End Sub


    Private Sub MainImageSelector_ImageChanged(ByVal source As Object, ByVal e As BriroZo.Controls.ImageSelector.ImageChangedEventArgs) Handles MainImageSelector.ImageChanged
        DirtyStateManager.IsDirty = True
    End Sub
    Private Sub Button_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles _
    btnCancel.Click, _
    btnSave.Click, _
    btnChoose.Click, btnClear.Click


        ' Select Case True runs the first branch whose reference test holds, so one handler serves
        ' all four buttons.
        Select Case True
            Case Sender Is btnChoose
                ChooseContact()
            Case Sender Is btnClear
                ClearAllFields()
            Case Sender Is btnSave
                OnSaveRequested()
            Case Sender Is btnCancel
                OnCancelRequested()

        End Select
    End Sub
End Class
End Namespace
