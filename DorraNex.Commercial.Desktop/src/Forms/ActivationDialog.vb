' Runs product activation in a dialog with three modes: entering a product key for online
' activation, updating license info, and entering an activation code obtained by telephone.
' Submitting a key calls the purchase web service. The returned code is accepted only if it
' matches the code generated locally from the machine ID and key; when offline, or on any mismatch
' or error, the dialog falls back to telephone mode. The DialogMode setter rewrites captions, help
' text and layout, and it reads ProductKey and ActivationCode. Option Compare Text makes = and <>
' case-insensitive, but Equals is not, hence the ToUpper calls.
Option Compare Text

#Region " Imports "

Imports BriroZo.IO

#End Region

Namespace Forms

	Public Class ActivationDialog

#Region " Static Methods "

		''' <summary>
		''' The constructor is private, so this is the only way to create and show the dialog.
		''' </summary>
		Public Shared Function Display(Optional ByVal ParentForm As Form = Nothing) As DialogResult
			Dim dlg As New ActivationDialog()
			Return BriroZo.Forms.Display(dlg, ParentForm)
		End Function

#End Region

#Region " Constructor "

		Private Sub New()
			MyBase.New()

			'This call is required by the Windows Form Designer.
			InitializeComponent()

			'Add any initialization after the InitializeComponent() call

			Me.lblMachineID.Text = BriroZo.Security.GetMachineID

			' These must be set before DialogMode, because the DialogMode setter reads
			' ProductKey.Length and ActivationCode.Length.
			Me.ProductKey = c_ACTIVATION_DEFAULT
			Me.ActivationCode = c_ACTIVATION_DEFAULT


			' The starting mode depends only on DemoMode; the Back button in btnCancel_Click
			' repeats the same choice.
			If DorraNex.Common.Globals.AppInfo.DemoMode Then
				Me.DialogMode = DialogModeEnum.EnterProductKey
			Else
				Me.DialogMode = DialogModeEnum.UpdateLicenseInfo
			End If

		End Sub

#End Region

#Region " Enum "

		Private Enum DialogModeEnum
			EnterProductKey
			UpdateLicenseInfo
			ActivateByPhone
		End Enum

#End Region

#Region " Private Members "

		Private Property DialogMode() As DialogModeEnum
			Get
				Return Me._DialogMode
			End Get
			Set(ByVal Value As DialogModeEnum)

				Me._DialogMode = Value
				Select Case Me._DialogMode

					Case DialogModeEnum.EnterProductKey, DialogModeEnum.UpdateLicenseInfo
						Me.Text = String.Format(" {0} Online Activation", DorraNex.Common.Globals.AppInfo.ProductNameWithShortVer)
						Me.grpInput.Text = "Enter your Product Key here:"
						' IIf converts the Integer length to Boolean, so any nonzero length shows
						' the stored key. Both branches are evaluated.
						Me.tbInput.Text = CType(IIf(Me.ProductKey.Length, Me.ProductKey, c_ACTIVATION_DEFAULT), String)

						With Me.rtbMain
							' The key and machine ID groups are hidden in this mode, so the help
							' text stretches down to the bottom of grpProductKey. In telephone
							' mode it stops at the top of that group so both groups show.
							.Height = Me.grpProductKey.Bottom - .Top
							If Me._DialogMode = DialogModeEnum.EnterProductKey Then
								.Rtf = ReadTextFileContents(DorraNex.Common.Globals.AppInfo.Dirs.SettingsDir("act_def.not", True))
							Else
								.Rtf = ReadTextFileContents(DorraNex.Common.Globals.AppInfo.Dirs.SettingsDir("act_upd.not", True))
							End If
						End With

						Me.grpProductKey.Visible = False
						Me.grpMachineID.Visible = False
						Me.btnCancel.Text = "Cancel"
					Case DialogModeEnum.ActivateByPhone
						Me.Text = String.Format(" Activate {0} by Telephone", DorraNex.Common.Globals.AppInfo.ProductNameWithShortVer)
						Me.grpInput.Text = "Enter your Activation Code here:"
						Me.tbInput.Text = CType(IIf(Me.ActivationCode.Length, Me.ActivationCode, c_ACTIVATION_DEFAULT), String)

						With Me.rtbMain
							.Rtf = ReadTextFileContents(DorraNex.Common.Globals.AppInfo.Dirs.SettingsDir("act_tel.not", True))
							.Height = Me.grpProductKey.Top - .Top
						End With

						Me.grpProductKey.Visible = True
						Me.grpMachineID.Visible = True
						Me.btnCancel.Text = "<< Back"
				End Select

				' After each mode switch the caret is placed in the input box.
				Me.tbInput.Focus()

			End Set
		End Property
		Private _DialogMode As DialogModeEnum

		Public Property ProductKey() As String
			Get
				Return Me._ProductKey
			End Get
			Set(ByVal Value As String)
				' Trim runs before any check, so a Nothing value raises an exception. An input
				' equal to the default is stored as String.Empty while the label still shows the
				' default.
				Value = Value.Trim
				If Value.Length = 0 Or Value = c_ACTIVATION_DEFAULT Then
					Me._ProductKey = String.Empty
					Me.lblProductKey.Text = c_ACTIVATION_DEFAULT
				Else
					Me._ProductKey = Value
					Me.lblProductKey.Text = Value
				End If
			End Set
		End Property
		Private _ProductKey As String

#End Region

#Region " Public Members "

		Public ActivationCode As String

#End Region

#Region " Constants "

		Private Const c_ACTIVATION_TITLE As String = "Product Activation"
		Private Const c_ACTIVATION_PROMPT As String = "Please enter your Activation Code"
		Private Const c_ACTIVATION_DEFAULT As String = ""
		Private Const c_ALTER_TITLE As String = "Security Error"
		Private Const c_ACTIVATION_ERROR As String = "Invalid Activation Code"
		Private Const c_BAD_PRODUCT_KEY As String = "Invalid Product Code"
		Private Const m_cstrProductKey As String = ""
		Private Const m_cstrActivationCode As String = ""

#End Region

#Region " Event Handlers "

		Private Sub tbInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInput.TextChanged
			Dim strInput As String = Me.tbInput.Text.Trim
			' Submit is enabled only when the trimmed input is non-empty and differs from the
			' current mode's constant. Because of Option Compare Text, that comparison ignores
			' case.
			Me.btnSubmit.Enabled = (strInput.Length > 0) AndAlso ((Me.DialogMode <> DialogModeEnum.ActivateByPhone AndAlso strInput <> m_cstrProductKey) OrElse (Me.DialogMode = DialogModeEnum.ActivateByPhone AndAlso strInput <> m_cstrActivationCode))
		End Sub

		Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

			Select Case Me.DialogMode
				Case DialogModeEnum.ActivateByPhone
					Me.ActivationCode = Me.tbInput.Text
					Me.AttemptManualActivation()
				Case Else
					Me.ProductKey = Me.tbInput.Text
					Me.AttemptWebActivation()
			End Select

		End Sub

		''' <summary>
		''' In telephone mode this button acts as "&lt;&lt; Back" and returns to the key-entry mode.
		''' In any other mode it cancels the dialog.
		''' </summary>
		Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

			Select Case Me.DialogMode
				Case DialogModeEnum.ActivateByPhone
					If DorraNex.Common.Globals.AppInfo.DemoMode Then
						Me.DialogMode = DialogModeEnum.EnterProductKey
					Else
						Me.DialogMode = DialogModeEnum.UpdateLicenseInfo
					End If
				Case Else
					Me.DialogResult = DialogResult.Cancel
			End Select

		End Sub

#End Region

#Region " Activation Methods "

		Private Sub AttemptWebActivation()
			' Setting tbInput.Text when the mode changes to telephone can turn this back on
			' through tbInput_TextChanged.
			Me.btnSubmit.Enabled = False

			If BriroZo.WinInet.Connection.IsConnectedToInternet Then

				Try
					Dim purchaseService As New com.dorranex.dev.purc.Purchase
					purchaseService.Url = System.Configuration.ConfigurationSettings.AppSettings.Item("PurchaseServiceURL")
					Me.ActivationCode = purchaseService.ActivatePurchase(BriroZo.Security.GetMachineID, Me.ProductKey.ToUpper)
					If (Not Me.ActivationCode Is Nothing) AndAlso (Me.ActivationCode.Length > 0) Then
						Dim strCompare As String = DorraNex.Common.Security.GenerateActivationCode(BriroZo.Security.GetMachineID, Me.ProductKey.ToUpper)
						' The server's code is kept only if it equals the locally generated one,
						' compared after ToUpper.
						If (strCompare Is Nothing) OrElse Not strCompare.ToUpper.Equals(Me.ActivationCode.ToUpper) Then
							Me.ActivationCode = Nothing
						End If
					End If
				Catch
					' Any exception from the service call or the comparison is treated the same as
					' a rejected code.
					Me.ActivationCode = Nothing
				End Try

				If (Not Me.ActivationCode Is Nothing) AndAlso (Me.ActivationCode.Length > 0) Then
					' The activation is recorded first, then Main refreshes its security state,
					' and only then is OK reported.
					Security.RecordActivation(Me.ProductKey.ToUpper, Me.ActivationCode.ToUpper)
					Me.btnSubmit.Enabled = True
					Me.Cursor = Cursors.Default
					Main.UpdateSecurityInfo()
					Me.DialogResult = DialogResult.OK
				Else
					' ActivationCode is reset to String.Empty before the mode switch, because the
					' telephone branch of the setter reads its Length.
					Me.ActivationCode = String.Empty
					Me.DialogMode = DialogModeEnum.ActivateByPhone
				End If

			Else
				Me.ActivationCode = String.Empty
				Me.DialogMode = DialogModeEnum.ActivateByPhone
			End If
		End Sub

		Private Sub AttemptManualActivation()
			' Submit stays enabled, so the user can correct a wrong code and try again.
			Me.btnSubmit.Enabled = True

			Try

				Dim strCompare As String = DorraNex.Common.Security.GenerateActivationCode(BriroZo.Security.GetMachineID, Me.ProductKey.ToUpper)

				' The stored product key and the typed activation code are upper-cased before
				' comparison, so case in either never matters.
				If strCompare.ToUpper.Equals(Me.ActivationCode.ToUpper) Then
					Security.RecordActivation(Me.ProductKey.ToUpper, Me.ActivationCode.ToUpper)
					Main.UpdateSecurityInfo()
					Me.DialogResult = DialogResult.OK
				Else
					MessageBox.Show(c_ACTIVATION_ERROR, c_ALTER_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
				End If

			Catch ex As Exception
				' Any failure while generating or comparing the code is reported as a bad product
				' key.
				MessageBox.Show(c_BAD_PRODUCT_KEY, c_ALTER_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
			End Try

		End Sub

#End Region

		Private Sub tbInput_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInput.Enter
			' Selecting all on focus means typing replaces the prefilled text.
			Me.tbInput.SelectAll()
		End Sub

	End Class

End Namespace
