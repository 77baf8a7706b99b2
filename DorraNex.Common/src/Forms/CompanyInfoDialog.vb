Option Compare Text

Imports BriroZo.Utils.UI
Imports BriroZo.Components

Namespace Forms
''' <summary>
''' Edits the shared CompanyInfo and lists the inspectors from MainInspectorsCollection. It is
''' created only through Display.
''' </summary>
Public Class CompanyInfoDialog


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Linking the two managers makes edits inside MainCompanyInfoEditor raise IsDirtyChanged on
    ''' this form.
    ''' </summary>
    Private Sub New(ByVal MaximumInspectorCount As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' DirtiedBy our DirtyStateManager watching the MainCompanyInfoEditor for changes
        ' We want to NOT allow saves if the MainCompanyInfoEditor is in an invalid state

        Me.DirtyStateManager.Link(MainCompanyInfoEditor.DirtyStateManager)
        AddHandler MainCompanyInfoEditor.tbName.TextChanged, AddressOf RequiredText_Changed
        AddHandler MainCompanyInfoEditor.tbCompany.TextChanged, AddressOf RequiredText_Changed

        'Setup the MainCompanyInfoEditor to display all of the inspectors that are
        'in the MainInstpectorsCollection and allow only MaximumInspectorCount to
        'be entered in the CompanyInfo

        Me.MainCompanyInfoEditor.Inspectors = MainInspectorsCollection
        Me.MainCompanyInfoEditor.MaximumInspectors = MaximumInspectorCount

        ' This runs after Inspectors and MaximumInspectors are set on the editor.
        Me.MainCompanyInfoEditor.UpdateUIFromData(CompanyInfo)

    End Sub

#End Region

#Region " Event Handlers "

    '============================================================================================================================='
    ' Handles the click events of btnOK and btnCancel
    '============================================================================================================================='
    Private Sub ButtonHandler(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click, btnCancel.Click

        Select Case True

            ' The editor's values are copied into CompanyInfo before it is saved.
            Case sender Is Me.btnOK

                ' Transfer the data from the MainCompanyInfoEditor to the CompanyInfo object

                Me.MainCompanyInfoEditor.UpdateDataFromUI(CompanyInfo)

                ' Save the CompanyInfo

                CompanyInfo.Save()

                ' Close the Dialog

                Me.DialogResult = Windows.Forms.DialogResult.OK

                Me.Close()

            Case sender Is Me.btnCancel

                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()

        End Select

    End Sub

    '============================================================================================================================='
    ' Enables or disables the 'OK' button based on the state of dirtiness of the data, and validity of the data
    '============================================================================================================================='
    Private Sub DirtyStateManager_IsDirtyChanged(ByVal sender As Object, ByVal e As BriroZo.Components.DirtyStateManager.IsDirtyChangedEventArgs) Handles DirtyStateManager.IsDirtyChanged

        ' OK is enabled only when there are changes and the editor is valid. It is checked again
        ' when the dirty state changes and when a required field (Contact, Company) changes.
        Me.btnOK.Enabled = (Me.MainCompanyInfoEditor.IsValid AndAlso e.IsDirty)

    End Sub

    ''' <summary>An edit of Contact or Company is a change: OK follows the editor's validity.</summary>
    Private Sub RequiredText_Changed(ByVal sender As Object, ByVal e As EventArgs)
        Me.btnOK.Enabled = Me.MainCompanyInfoEditor.IsValid
    End Sub

#End Region

#Region " Static Display "
    ''' <summary>
    ''' MaximumInspectorCount sets the most inspectors the editor accepts. ParentForm may be
    ''' Nothing.
    ''' </summary>
    Public Shared Function Display(ByVal MaximumInspectorCount As Integer,
                                   Optional ByVal ParentForm As System.Windows.Forms.Form = Nothing) As System.Windows.Forms.DialogResult

        Dim frm As New CompanyInfoDialog(MaximumInspectorCount)

        Return BriroZo.Utils.UI.Forms.Display(frm, ParentForm)

    End Function
#End Region


End Class
End Namespace
