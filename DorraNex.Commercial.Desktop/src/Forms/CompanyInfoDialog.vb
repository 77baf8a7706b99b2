' Edits a CompanyInfo object in a modal dialog. The shared Display method builds the form around
' the object and shows it. The Load handler locks the editing controls in demo mode, then Reload
' copies the object's values into the controls. Save validates first, then writes the controls
' back into the same object, saves the logo print height to the common options and persists both.
' Window size and position are restored on construction and stored on close. String comparisons in
' this file ignore case.
Option Compare Text

Imports BriroZo
Imports WindowStateManager = BriroZo.Utils.UI.Forms.WindowStateManager
Imports BriroZo.Forms
Imports DorraNex.Common
Imports DorraNex.Common.Objects


Namespace Forms
Public Class CompanyInfoDialog
    Inherits System.Windows.Forms.Form

#Region " Declarations "
    ''' <summary>
    ''' Reload reads from this object and Save writes straight into it, so nothing changes until
    ''' Save passes validation.
    ''' </summary>
    Private ReadOnly CompanyInfo As CompanyInfo
#End Region

#Region " Construction "
    ''' <summary>
    ''' Save sets OK and the cancel button sets Cancel.
    ''' </summary>
    Public Shared Function Display(ByVal CompanyInfo As CompanyInfo, _
            Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim dlg As New CompanyInfoDialog(CompanyInfo)
        Return BriroZo.Forms.Display(dlg, ParentForm)
    End Function

    ''' <summary>
    ''' Private, so instances come only from Display. The field is assigned before Load fires, and
    ''' Load is where Reload first reads it.
    ''' </summary>
    Private Sub New(ByVal CompanyInfo As CompanyInfo)
        MyBase.New()
        InitializeComponent()
        Me.CompanyInfo = CompanyInfo
        WindowStateManager.Load(Me, WindowStateManager.WindowStateSaveType.SizeAndPosition, True)
        StartPosition = FormStartPosition.CenterParent
    End Sub
#End Region

    Private Sub frmCompanyInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In demo mode every data control and the save button are disabled; the logo print height
        ' box and the cancel button stay enabled.
        Me.tbCompanyName.Enabled = Not AppInfo.DemoMode
        Me.addrCompany.Enabled = Not AppInfo.DemoMode
        Me.tbWebSite.Enabled = Not AppInfo.DemoMode
        Me.tbTagLine.Enabled = Not AppInfo.DemoMode
        Me.tbRegisteredContact.Enabled = Not AppInfo.DemoMode
        Me.phoneCompany.Enabled = Not AppInfo.DemoMode
        Me.tbEmail.Enabled = Not AppInfo.DemoMode
        Me.tbCustom1Caption.Enabled = Not AppInfo.DemoMode
        Me.tbCustom1Value.Enabled = Not AppInfo.DemoMode
        Me.tbCustom2Caption.Enabled = Not AppInfo.DemoMode
        Me.tbCustom2Value.Enabled = Not AppInfo.DemoMode
        Me.lleInspectors.Enabled = Not AppInfo.DemoMode
        Me.picselCompanyLogo.Enabled = Not AppInfo.DemoMode
        Me.hbtnSave.Enabled = Not AppInfo.DemoMode
        ' This runs after the Enabled flags are set, so disabled controls still show the current
        ' values.
        Reload()
    End Sub

    Public Sub Reload()
        With CompanyInfo
            ' IIf picks the wording: a count of 1 gives "1 inspector", and 3 gives "3 inspectors".
            lblLicenseWarning.Text = String.Format( _
                    "You are currently licensed for {0} {1}.", _
                    .LicensedInspectorCount, _
                    IIf(.LicensedInspectorCount = 1, "inspector", "inspectors"))
            tbCompanyName.Text = .CompanyName
            addrCompany.InitFromAddress(.Address)
            tbWebSite.Text = .WebSite
            tbTagLine.Text = .TagLine
            tbRegisteredContact.Text = .RegisteredContact
            phoneCompany.InitFromPhoneNumbers(.PhoneNumbers)
            tbEmail.Text = .Email
            tbCustom1Caption.Text = .Custom1Caption
            tbCustom1Value.Text = .Custom1Value
            tbCustom2Caption.Text = .Custom2Caption
            tbCustom2Value.Text = .Custom2Value
            lleInspectors.InitFrom(.Inspectors, "")
            picselCompanyLogo.LoadImage(.LogoFileName)
            ' The print height comes from the shared options, not from CompanyInfo.
            tbCompanyLogoPrintHeight.Text = CStr(Options.CommonOptions.CompanyLogoPrintHeight)
        End With
    End Sub

    Private Function ValidateForm() As Boolean
        ' The limit is read from MainCompanyInfo. For example, with 2 licensed and 5 entered, the
        ' message asks the user to remove at least 3.
        If lleInspectors.Count > MainCompanyInfo.LicensedInspectorCount Then
            MsgBox(String.Format("You are only licensed for {0} inspectors but you have entered {1}.  " & _
                    "Please remove at least {2} to continue.", _
                    MainCompanyInfo.LicensedInspectorCount, lleInspectors.Count, _
                    lleInspectors.Count - MainCompanyInfo.LicensedInspectorCount), _
                    MsgBoxStyle.Exclamation, "Too many inspectors entered")
            Return False
        End If

        Dim printHeight As Single
        ' The parsed value is discarded; this check only ensures that the CSng call in Save gets
        ' parseable text.
        If Not Single.TryParse(tbCompanyLogoPrintHeight.Text, printHeight) Then
            MsgBox("Please enter a number for the logo print height.", _
                    MsgBoxStyle.Exclamation, "Invalid logo print height")
            Return False
        End If

        Return True
    End Function

    Public Sub Save()
        If Not ValidateForm() Then Return

        With CompanyInfo
            ' CacheUpdates is on while the properties are written and switched off before
            ' Save(True) runs.
            .CacheUpdates = True
            .CompanyName = tbCompanyName.Text.Trim
            addrCompany.WriteToAddress(.Address)
            .WebSite = tbWebSite.Text.Trim
            .TagLine = tbTagLine.Text.Trim
            ' Unlike its neighbours, RegisteredContact is stored untrimmed.
            .RegisteredContact = tbRegisteredContact.Text
            phoneCompany.WriteToPhoneNumbers(.PhoneNumbers, False)
            .Email = tbEmail.Text.Trim
            .Custom1Caption = tbCustom1Caption.Text.Trim
            .Custom1Value = tbCustom1Value.Text.Trim
            .Custom2Caption = tbCustom2Caption.Text.Trim
            .Custom2Value = tbCustom2Value.Text.Trim
            lleInspectors.CopyTo(.Inspectors, True)
            picselCompanyLogo.SaveImage(.LogoFileName)
            Options.CommonOptions.CompanyLogoPrintHeight = CSng(tbCompanyLogoPrintHeight.Text)
            ' The options are saved before the company info itself.
            Options.Save()
            .CacheUpdates = False
            .Save(True)
        End With

        ' If validation fails, this is not reached, so the dialog stays open with the entries
        ' intact.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub hbtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles hbtnSave.Click
        ' In demo mode, MainCompanyInfo is reset before Save runs.
        If AppInfo.DemoMode Then MainCompanyInfo.ResetForDemo()

        Save()
    End Sub

    Private Sub frmCompanyInfo_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        ' The stored size and position are what the constructor restores the next time the dialog
        ' opens.
        WindowStateManager.Save(Me)
    End Sub
End Class
End Namespace
