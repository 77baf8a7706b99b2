Option Compare Text

Imports DorraNex.Common
Imports BriroZo
Imports BriroZo.Persistence
Imports DorraNex.Common.Security
Imports BriroZo.Windows.Forms
Imports DorraNex.Common.MDIPanels
Imports BriroZo.Utils.Xml
Imports BriroZo.DAL.VirtualColumns

Public Class MainForm
	Inherits MDIPanelManagerForm

	Private Const cstrBaseTextFormat As String = "{0} {1}.{2}"

	Public Sub New()
		InitializeComponent()

		' Runs after InitializeComponent, so it follows the designer's Maximized and
		' CenterScreen settings.
		Utils.UI.Forms.WindowStateManager.PositionForm(Me)
	End Sub

	''' <summary>
	''' The base load runs first, then the status labels and TextBase are filled, and only then is
	''' the inspection list opened and the company and update checks run.
	''' </summary>
	Protected Overrides Sub OnLoad(ByVal e As EventArgs)
		MyBase.OnLoad(e)

		' When the application is flagged to exit, return right after ExitApp so no panel,
		' company check or update check runs.
		If My.Application.MustExit Then
			ExitApp()
			Return
		End If

		SetAppInfo()

		' Replacing ActiveMDIPanel is also how the web-site label opens its browser panel.
		ActiveMDIPanel = New MDIPanels.InspectionList()

		EnsureCompanyInfo(InspectorCount)

		AppCommands.CheckForProductUpdates(False)
	End Sub

	''' <summary>
	''' Every message goes to the base handler first and is then passed on to FDEX.
	''' </summary>
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		MyBase.WndProc(m)
		FDEX.WndProc(m)
	End Sub

	''' <summary>
	''' Under Option Compare Text these command names match without regard to case; any other
	''' command goes to the base class.
	''' </summary>
	Public Overrides Sub OnProcessCommand(ByVal Command As String, Optional ByVal e As System.EventArgs = Nothing)
		Select Case Command
			Case "ExitApp"
				ExitApp()

			Case "ShowAbout"
				AppCommands.ShowAbout()

			Case Else
				MyBase.OnProcessCommand(Command, e)
		End Select
	End Sub

	Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
		MyBase.OnActivated(e)
		' No panel may be active yet.
		If ActiveMDIPanel IsNot Nothing Then
			ActiveMDIPanel.Touch()
		End If
	End Sub

	Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Program options are saved before the window position, when the form has already closed.
		ProgramOptions.Save()
		Utils.UI.Forms.WindowStateManager.SavePosition(Me)
	End Sub

	Private Sub VersionLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slblVersion.Click
		AppCommands.ShowAbout()
	End Sub

	Private Sub slblWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles slblWebSite.Click
		ActiveMDIPanel = New BrowserPanel(AppConfig.GetAppSetting("CompanyURL"))
	End Sub

	Private Sub SetAppInfo()
		With My.Application.Info
			TextBase = String.Format(cstrBaseTextFormat, .Title, .Version.Major, .Version.Minor)
			slblCopyright.Text = .Copyright
			slblWebSite.Text = AppConfig.GetAppSetting("CompanyURL")
			slblVersion.Text = String.Format("Version {0}", .Version.ToString)
			Dim strMessage As String = AppConfig.GetAppSetting("BetaMessage")
			' An empty BetaMessage hides the label instead of showing empty brackets.
			If strMessage.Length > 0 Then
				slblBetaMessage.Text = String.Format("[{0}]", strMessage)
				slblBetaMessage.Visible = True
			Else
				slblBetaMessage.Visible = False
			End If
			UpdateText()
		End With
	End Sub
End Class
