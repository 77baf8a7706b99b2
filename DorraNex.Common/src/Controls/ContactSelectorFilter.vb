' Gives a panel for filtering contacts by type, name, company and job title. On load, the type
' list is filled from the contact types table. Apply raises FilterRequested with the current
' trimmed field values. Clear first blanks every field, then raises the same event. The event
' arguments record those values and flag a reset when all four are blank.
Option Compare Text

Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.ContactsAccess
Imports DorraNex.Common.DAL.ContactsAccessTableAdapters

Namespace Controls
Public Class ContactSelectorFilter

#Region " Private Variable/Read-Only Properties "
    ''' <summary>
    ''' The adapter is created with the control. It is only read when the type list is filled.
    ''' </summary>
    Private ReadOnly Adapter As New ContactTypesTableAdapter
#End Region

#Region " Overridden Methods "
    ''' <summary>
    ''' Filling after the base load runs the type query each time the control loads.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Me.RefreshTypes()
    End Sub
#End Region

#Region " Event Handlers "

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) _
            Handles btnClear.Click, btnApply.Click
        ' After the fields are blanked, the trimmed getters return empty strings, so the event
        ' raised next carries IsReset = True.
        If (Sender Is btnClear) Then
            Me.ContactType = Nothing
            Me.ContactName = Nothing
            Me.Company = Nothing
            Me.JobTitle = Nothing
        End If
        Me.OnFilterRequested()
    End Sub

#End Region

#Region " Event/Event Triggers "

    ''' <summary>
    ''' The arguments are built from the property getters, so listeners receive trimmed values,
    ''' never the raw text.
    ''' </summary>
    Protected Friend Sub OnFilterRequested()
        RaiseEvent FilterRequested(Me, New FilterRequestedEventArgs(Me.ContactType, Me.ContactName, Me.Company, Me.JobTitle))
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' The getter trims, so a value of "  Client " is reported as "Client".
    ''' </summary>
    Public Property ContactType() As String
        Get
            Return Me.cboType.Text.Trim()
        End Get
        Set(ByVal value As String)
            Me.cboType.Text = value
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return Me.txtName.Text.Trim()
        End Get
        Set(ByVal value As String)
            Me.txtName.Text = value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return Me.txtCompany.Text.Trim()
        End Get
        Set(ByVal Value As String)
            Me.txtCompany.Text = Value
        End Set
    End Property

    Public Property JobTitle() As String
        Get
            Return Me.txtJobTitle.Text.Trim()
        End Get
        Set(ByVal Value As String)
            Me.txtJobTitle.Text = Value
        End Set
    End Property

#End Region

    Private Sub RefreshTypes()
        ' Select() with no criteria returns every row in the table. Each row's TypeName is added
        ' to the combo in the order the rows are returned.
        Array.ForEach(Of ContactTypesRow)(Me.Adapter.GetData.Select, AddressOf Me.AddToCombo)
    End Sub

    Private Sub AddToCombo(ByVal Row As ContactTypesRow)
        Me.cboType.Items.Add(Row.TypeName)
    End Sub

#Region " Event Overrides "
    ''' <summary>
    ''' Holds a read-only snapshot of the filter fields taken when a filter is requested.
    ''' </summary>
    Public Class FilterRequestedEventArgs
        Inherits EventArgs

        Public ReadOnly IsReset As Boolean
        Public ReadOnly ContactType As String
        Public ReadOnly ContactName As String
        Public ReadOnly ContactCompany As String
        Public ReadOnly JobTitle As String
        Public Sub New(ByVal ContactType As String, ByVal ContactName As String, _
                       ByVal ContactCompany As String, ByVal JobTitle As String)
            Me.ContactType = ContactType
            Me.ContactName = ContactName
            Me.ContactCompany = ContactCompany
            Me.JobTitle = JobTitle
            ' IsReset is true only when every field is Nothing or whitespace. For example, ("", "
            ' ", Nothing, "") gives True, while adding JobTitle "Dev" gives False.
            Me.IsReset = IsNullString(ContactType) AndAlso IsNullString(ContactName) _
                    AndAlso IsNullString(ContactCompany) AndAlso IsNullString(JobTitle)
        End Sub

        Private Function IsNullString(ByVal Value As String) As Boolean
            Return Value Is Nothing OrElse Value.Trim().Length = 0
        End Function
    End Class
#End Region
    ''' <summary>
    ''' Raised for both Apply and Clear. Handlers tell the two apart through IsReset.
    ''' </summary>
    Public Event FilterRequested As EventHandler(Of FilterRequestedEventArgs)

End Class
End Namespace
