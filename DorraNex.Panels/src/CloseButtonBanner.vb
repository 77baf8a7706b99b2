Option Compare Text

Imports System.ComponentModel
Imports BriroZo.Text.StringUtils
Imports BriroZo.Win32API.Graphics
''' <summary>
''' A top-docked banner showing a caption, a background image and a close button.
''' </summary>
<DefaultProperty("Text"), DefaultEvent("CloseButtonClicked")> _
Public Class CloseButtonBanner
  Inherits System.Windows.Forms.UserControl
  Public Event CloseButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
	Protected Sub OnCloseButtonClicked(ByVal e As EventArgs)
		RaiseEvent CloseButtonClicked(Me, e)
	End Sub
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		Me.Dock = DockStyle.Top
	End Sub
	' ********************************************************************************
	' SetBoundsCore
	'
	' Purpose: The height of a banner is determined by the height of the image.
	' In otherwords, Height is read-only.
	' Outputs: Me.picMain.Height 
	' ********************************************************************************
	Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
		' regardless of the specified height, set the real height.
		If Me.picMain.Image IsNot Nothing Then
			' The height always follows the image, while width and position pass through. For
			' example, with a 62-pixel image, a requested height of 100 becomes 62.
			height = Me.picMain.Image.Height
		End If
		MyBase.SetBoundsCore(x, y, width, height, specified)
	End Sub
	Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
		MyBase.OnPaintBackground(e)
		' picMain is hidden, so its image is painted here as the background under the label and
		' button. The image must not be Nothing.
		e.Graphics.DrawImage(Me.picMain.Image, 0, 0)
	End Sub
	<ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), ComponentModel.Browsable(True)> _
	Public Overrides Property Text() As String
		Get
			' The text is stored only on lblText.
			Return Me.lblText.Text
		End Get
		Set(ByVal Value As String)
			Me.lblText.Text = Value
		End Set
	End Property

	''' <summary>
	''' The button's Click is re-raised as CloseButtonClicked, with this banner as sender.
	''' </summary>
	Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
		OnCloseButtonClicked(EventArgs.Empty)
	End Sub
End Class
