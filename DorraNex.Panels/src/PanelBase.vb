Option Compare Text

''' <summary>
''' The base for managed panels. Closing a panel disposes it.
''' </summary>
Public Class PanelBase
	Inherits System.Windows.Forms.UserControl
	Public Event PanelClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
	Public Event PanelClosed(ByVal sender As Object, ByVal e As EventArgs)
#Region " Closeable Interface "
	Protected Sub OnPanelClosing(ByVal e As System.ComponentModel.CancelEventArgs)
		RaiseEvent PanelClosing(Me, e)
	End Sub
	Protected Sub OnPanelClosed(ByVal e As EventArgs)
		RaiseEvent PanelClosed(Me, e)
	End Sub
#End Region
	''' <summary>
	''' This panel is reactivated when this one is disposed. If it is Nothing, nothing is activated
	''' on close.
	''' </summary>
	Public PreviousPanel As PanelBase = Nothing
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub
	Public Sub New(ByVal CurrentPanel As PanelBase)
		Me.New()
		PreviousPanel = CurrentPanel
	End Sub
	Public ReadOnly Property PanelManagerForm() As PanelManagerForm
		Get
			' Static keeps the first result for this panel's lifetime, so a later change of parent
			' form is not seen. CType throws if the parent form is another type.
			Static ManagerForm As PanelManagerForm = CType(Me.ParentForm, PanelManagerForm)
			Return ManagerForm
		End Get
	End Property
	Public Sub ClosePanel()
		ClosePanel(False)
	End Sub
	Public Sub ClosePanel(ByVal ForceClose As Boolean)
		Dim e As New System.ComponentModel.CancelEventArgs

		' give the panel a chance to cancel closing
		OnPanelClosing(e)
		' ForceClose still raises PanelClosing but ignores Cancel.
		If e.Cancel AndAlso Not ForceClose Then Return
		' Disposal reactivates PreviousPanel and raises PanelClosed.
		Me.Dispose()
	End Sub
	Private Sub PanelBase_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
	  Handles Me.Enter
		' sets the current panel to this one. 
		Me.PanelManagerForm.ActivePanel = Me
	End Sub
	Private Sub PanelBase_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
		' When we leave this panel, no panel is active any more
		Me.PanelManagerForm.ActivePanel = Nothing
	End Sub

End Class
