' Runs the application's main window as one shared form that swaps content panels in and out
' through ActivePanel, starting with the inspection list. A single menu handler dispatches every
' command: it either opens a dialog or replaces the active panel with a browser panel whose URL
' comes from appSettings. The PanelActivated handler relabels and enables the Close and
' Preview/Print commands to suit the panel now shown, and that is what keeps the print command's
' cast to InspectionEditor valid. Activation and update checks read license state from AppInfo and
' MainCompanyInfo, then refresh the status bar, the activation menu text and the inspection list's
' info block.
Option Compare Text
Option Explicit On

Imports System.Configuration
Imports DorraNex.Commercial.Desktop.Forms
Imports DorraNex.Common
Imports DorraNex.Commercial
Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.Printing
Imports DorraNex.Panels

Imports BriroZo
Imports WindowStateManager = BriroZo.Utils.UI.Forms.WindowStateManager
Imports BriroZo.Objects
Imports BriroZo.Enums
Imports BriroZo.Win32API
Imports BriroZo.WinInet
Imports Windows = System.Windows


Public Class MainForm

#Region " Singleton Code "
    Public Shared Function SingleInstance() As MainForm
        ' A Static local is initialized only on the first call, so every caller, including the
        ' dialogs given MainForm.SingleInstance as owner, gets the same form; the private
        ' constructor blocks any other instance.
        Static mForm As MainForm = New MainForm
        Return mForm
    End Function
    Private Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        WindowStateManager.CenterFormOnMainScreen(Me, 1024, 768, FormWindowState.Maximized)
        ' Default centering at 1024x768 maximized is applied first, then Load runs; Load pairs
        ' with the Save in MainForm_Closed.
        WindowStateManager.Load(Me)

        Me.Text = AppInfo.ProductNameWithShortVer
        pnlCopyright.Text = String.Format(AppInfo.CopyrightText, Now.Year)
        UpdateStatusBar()
        UpdateActivateSoftwareMenu()
        Me.MainInspectionList = New InspectionList
        ' The inspection list is kept in MainInspectionList so Enter and activation can refresh
        ' its info block even while another panel is active.
        Me.ActivePanel = Me.MainInspectionList

    End Sub
#End Region

#Region " Menu Handler "
    Private Sub MainMenuHandler(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles mcmdAbout.Click, mcmdPreviewPrint.Click, mcmdEditCompanyInfo.Click, mcmdExit.Click, mcmdCloseItem.Click, mcmdActivateSoftware.Click, mnuOptions.Click, mcmdChatRoom.Click, mcmdManageWebUploads.Click, mcmdCheckForUpdate.Click, mcmdShowManual.Click, mcmdTechUpload.Click, mcmdEmailTechSupport.Click, mcmdWebSupportForm.Click
        ' Select Case True runs the first branch whose sender test matches, so each menu item maps
        ' to exactly one action.
        Select Case True
            Case sender Is mcmdPreviewPrint
                If Not _ActivePanel Is Nothing Then
                    ' The cast throws unless the active panel is an InspectionEditor, so this
                    ' relies on MainForm_PanelActivated enabling Preview/Print only for that panel
                    ' type.
                    Printing.Functions.PrintInspection(CType(_ActivePanel, InspectionEditor).Inspection)
                End If
            Case sender Is mcmdCloseItem
                If Not _ActivePanel Is Nothing Then
                    _ActivePanel.ClosePanel()
                End If
            Case sender Is mcmdExit
                Application.Exit()
            Case sender Is mcmdEditCompanyInfo
                CompanyInfoDialog.Display(Common.Globals.MainCompanyInfo, MainForm.SingleInstance)
            Case sender Is mcmdActivateSoftware
                Me.ActivateSoftware()
            Case sender Is mnuOptions
                OptionsDialog.Display(Me)
            Case sender Is mcmdChatRoom
                ' Each browser command passes the current ActivePanel into GetInstance along with
                ' its configured URL.
                Me.ActivePanel = BrowserPanel.GetInstance(ConfigurationSettings.AppSettings("ChatRoom"), Me.ActivePanel)
            Case sender Is mcmdManageWebUploads
                ' The configured URL is a format string: {0} takes the product key and {1} takes
                ' the machine ID.
                Me.ActivePanel = BrowserPanel.GetInstance(String.Format(ConfigurationSettings.AppSettings("ManageWebUploads"), Security.ProductKey, BriroZo.Security.GetMachineID), Me.ActivePanel)
            Case sender Is mcmdTechUpload
                Me.ActivePanel = BrowserPanel.GetInstance(ConfigurationSettings.AppSettings("TechUpload"), Me.ActivePanel)
            Case sender Is mcmdCheckForUpdate
                Me.CheckForProductUpdates(True)
            Case sender Is mcmdShowManual
                ShowManual()
            Case sender Is mcmdEmailTechSupport
                Common.Globals.OpenWithShell(ConfigurationSettings.AppSettings("TechSupportEmail"))
            Case sender Is mcmdWebSupportForm
                Me.ActivePanel = BrowserPanel.GetInstance(ConfigurationSettings.AppSettings("WebSupportForm"), Me.ActivePanel)
            Case sender Is mcmdAbout
                ShowAbout(Me)
        End Select
    End Sub
#End Region

    Private Sub MainForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        WindowStateManager.Save(Me)
    End Sub


    Private Sub MainForm_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' Entering the form refreshes the info block and status bar, so license changes made in
        ' dialogs show up when focus comes back.
        Me.MainInspectionList.UpdateInfoBlock()
        Me.UpdateStatusBar()
    End Sub


    Private Sub UpdateActivateSoftwareMenu()
        With Me.mcmdActivateSoftware
            ' Demo mode offers first activation; a licensed copy offers to update the existing
            ' activation.
            If AppInfo.DemoMode Then
                .Text = "Activate Software..."
            Else
                .Text = "Update Activation..."
            End If
        End With

    End Sub

    Public Sub UpdateStatusBar()

        If AppInfo.DemoMode Then
            Me.pnlRegisteredTo.Text = "Registered To: Demo Not Registered"
            Me.pnlVersion.Text = Common.Globals.AppInfo.VersionFull + " - DEMO MODE"
        Else
            Me.pnlRegisteredTo.Text = "Registered to: " + MainCompanyInfo.RegisteredContact
            ' IIf picks singular or plural, so a count of 1 shows "Licensed for 1 Inspector" and a
            ' count of 3 shows "Licensed for 3 Inspectors".
            Me.pnlVersion.Text = String.Format("{0} - Licensed for {1} {2}", Common.Globals.AppInfo.VersionFull, MainCompanyInfo.LicensedInspectorCount, IIf(MainCompanyInfo.LicensedInspectorCount = 1, "Inspector", "Inspectors"))
        End If
    End Sub

    Private Sub ActivateSoftware()
        Dim blnDemoMode As Object
        ' This is read before the dialog, so it is True when the copy was already licensed, and
        ' the branch below depends on the mode as it stood before activation.
        blnDemoMode = Not AppInfo.DemoMode
        If ActivationDialog.Display(Me) = Windows.Forms.DialogResult.OK Then
            Main.UpdateSecurityInfo()
            ' Re-activating only confirms; a first activation wipes the company info and reopens
            ' its dialog so the user fills it in under the new license.
            If CBool(blnDemoMode) Then
                MsgBox("Your registration information was successfully updated.", MsgBoxStyle.Information, "Registration Updated")
            Else
                MsgBox("You have succesfully activated your software." + ControlChars.CrLf + "You will now need to fill in your company information to continue.", MsgBoxStyle.Information, "Activation Successful")
                Common.Globals.MainCompanyInfo.ClearAll()
                CompanyInfoDialog.Display(Common.Globals.MainCompanyInfo, MainForm.SingleInstance)
            End If
            ' All three refreshes run after any successful dialog, because demo mode and license
            ' counts may have changed.
            Me.UpdateStatusBar()
            UpdateActivateSoftwareMenu()
            Me.MainInspectionList.UpdateInfoBlock()
        End If
    End Sub

    Private Sub MainForm_PanelActivated(ByVal sender As Object, ByVal e As DorraNex.Panels.PanelEventArgs) Handles Me.PanelActivated

        ' Every branch sets both commands, so no label or enabled state carries over from the
        ' previous panel.
        Select Case True
            Case TypeOf e.Panel Is InspectionEditor
                With Me.mcmdCloseItem
                    .Text = "Close Current Inspection..."
                    .Enabled = True
                End With

                Me.mcmdPreviewPrint.Enabled = True

            Case TypeOf e.Panel Is LibraryEditor
                With Me.mcmdCloseItem
                    .Text = "Close Library Editor..."
                    .Enabled = True
                End With

                Me.mcmdPreviewPrint.Enabled = False
            Case TypeOf e.Panel Is BrowserPanel
                With Me.mcmdCloseItem
                    ' The browser panel's own Text names the Close command, for example "Close
                    ' Software Updates...".
                    .Text = String.Format("Close {0}...", CType(e.Panel, UserControl).Text)
                    .Enabled = True
                End With
                Me.mcmdPreviewPrint.Enabled = False
            Case Else
                With Me.mcmdCloseItem
                    .Text = "Close..."
                    .Enabled = False
                End With
                Me.mcmdPreviewPrint.Enabled = False
        End Select
    End Sub

    Public Sub ShowInspection(ByVal Inspection As DorraNex.Commercial.Objects.Inspection)
        ' The wait cursor covers the InspectionEditor construction, which runs before the cursor
        ' is reset.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Me.ActivePanel = New InspectionEditor(Inspection)
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True when the installed version is current or newer, False when the server offers a
    ''' newer one, and Unknown when offline, when the subscription key is empty, when no version
    ''' comes back, or when a service call fails.
    ''' </summary>
    Public Function CheckForProductUpdates(Optional ByVal ShowIsCurrentMessage As Boolean = True) As TrueFalseUnknownEnum
        Dim Result As TrueFalseUnknownEnum = TrueFalseUnknownEnum.Unknown
        If Connection.IsConnectedToInternet Then
            Try
                Dim Auth As com.dorranex.dev.auth.Authorize
                Auth = New com.dorranex.dev.auth.Authorize
                Auth.Url = ConfigurationSettings.AppSettings("AuthorizationServiceURL")
                Dim strSubKey As String = Auth.ConfirmSubscription(Security.ProductKey)

                ' An empty or null subscription key skips the version query and leaves Result as
                ' Unknown.
                If strSubKey IsNot Nothing AndAlso strSubKey.Length <> 0 Then
                    Dim NewVersion As com.dorranex.dev.prod.Version
                    Dim prod As com.dorranex.dev.prod.Product
                    prod = New com.dorranex.dev.prod.Product
                    prod.Url = ConfigurationSettings.AppSettings("ProductServiceURL")
                    NewVersion = prod.GetLatestVersion(strSubKey)

                    If NewVersion IsNot Nothing Then
                        With NewVersion
                            Select Case True
                                Case Common.Globals.AppInfo.VersionMajor > .Major
                                    Result = TrueFalseUnknownEnum.True
                                Case Common.Globals.AppInfo.VersionMajor < .Major
                                    Result = TrueFalseUnknownEnum.False
                                Case Common.Globals.AppInfo.VersionMinor > .Minor
                                    Result = TrueFalseUnknownEnum.True
                                Case Common.Globals.AppInfo.VersionMinor < .Minor
                                    Result = TrueFalseUnknownEnum.False
                                Case Common.Globals.AppInfo.VersionBuild > .Build
                                    Result = TrueFalseUnknownEnum.True
                                Case Common.Globals.AppInfo.VersionBuild < .Build
                                    Result = TrueFalseUnknownEnum.False
                                Case Common.Globals.AppInfo.VersionRevision >= .Revision
                                    Result = TrueFalseUnknownEnum.True
                                Case Else
                                    Result = TrueFalseUnknownEnum.False
                            End Select
                        End With

                        ' Inside this block Result is always True or False, so this branch means
                        ' the installed copy is up to date.
                        If Result <> TrueFalseUnknownEnum.False Then
                            If ShowIsCurrentMessage Then
                                MsgBox("You are using the latest version.", MsgBoxStyle.Information, "Update Check Successful")
                            End If
                        Else
                            Dim strNewVersionNumba As String
                            With NewVersion
                                strNewVersionNumba = String.Format("{0}.{1}.{2}.{3}", .Major, .Minor, .Build, .Revision)
                            End With
                            If MessageBox.Show(String.Format("A newer version of {0} is available." + ControlChars.CrLf + ControlChars.CrLf + "Your Version:" + ControlChars.Tab + "{1}" + ControlChars.CrLf + "Available Version:" + ControlChars.Tab + "{2}" + ControlChars.CrLf + ControlChars.CrLf + "Would you like to go to the download page now?", Common.Globals.AppInfo.ProductName, Common.Globals.AppInfo.VersionFull, strNewVersionNumba), "Product Update Available", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                ' This overload takes a fixed title, the download URL from the
                                ' server's Version and a flag, and it replaces the active panel.
                                Me.ActivePanel = BrowserPanel.GetInstance("Software Updates", NewVersion.DownloadURL, True, Me.ActivePanel)
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                ' The error is shown even when ShowIsCurrentMessage is False; a failure in the
                ' service calls leaves Result as Unknown.
                MsgBox("There was an error while checking for updates." + ControlChars.CrLf + ControlChars.CrLf + ex.Message, MsgBoxStyle.Exclamation, "Update Check Failed")

            End Try
        End If
        Return Result
    End Function


End Class
