' A PanelBase whose Text is stored in the bannerMain banner; the banner's close button calls
' ClosePanel, which raises PanelClosing and disposes the panel unless a handler cancels.
Option Compare Text

Imports BriroZo
Public Class CloseButtonBannerPanelBase
	Inherits PanelBase

  Public Sub New()

    '
    ' Required for Windows.Forms Class Composition Designer support
    '
    InitializeComponent()

  End Sub

  ''' <summary>
  ''' PanelBase stores CurrentPanel as PreviousPanel.
  ''' </summary>
  Public Sub New(ByVal CurrentPanel As PanelBase)

    '
    ' Required for Windows.Forms Class Composition Designer support
    '
		MyBase.New(CurrentPanel)
		InitializeComponent()
	End Sub
	<ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), ComponentModel.Browsable(True), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
	Public Overrides Property Text() As String
		Get
			Return Me.bannerMain.Text
		End Get
		Set(ByVal Value As String)
			Me.bannerMain.Text = Value
		End Set
	End Property
	''' <summary>
	''' Derived panels may override this to change what the close button does.
	''' </summary>
	Public Overridable Sub bannerMain_CloseButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles bannerMain.CloseButtonClicked
		Me.ClosePanel()
	End Sub

End Class
