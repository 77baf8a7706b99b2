' Shows a banner with a text label, a close button and an optional print button. Close first
' searches upward from the button for an enclosing MDIPanel and closes that panel.
' CloseButtonClicked is raised only when no such panel is found. Print always raises
' PrintButtonClicked.
Imports BriroZo

Namespace Controls
''' <summary>
''' With these attributes, a double-click in the designer wires CloseButtonClicked and the grid
''' selects Text first.
''' </summary>
<System.ComponentModel.DefaultEvent("CloseButtonClicked"), _
    System.ComponentModel.DefaultProperty("Text")> _
Public Class CloseButtonBanner

#Region "Events"

  Public Event CloseButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
  Public Event PrintButtonClicked(ByVal sender As Object, ByVal e As EventArgs)

  Protected Sub OnCloseButtonClicked(ByVal e As EventArgs)
    RaiseEvent CloseButtonClicked(Me, e)
  End Sub

  Protected Sub OnPrintButtonClicked(ByVal e As EventArgs)
    RaiseEvent PrintButtonClicked(Me, e)
  End Sub

#End Region

  Public Sub New()
    MyBase.New()

    InitializeComponent()
  End Sub

  <System.ComponentModel.Browsable(True), _
      System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), _
      System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
   Public Overrides Property Text() As String
    Get
      Return Me.lblText.Text
    End Get
    Set(ByVal Value As String)
      Me.lblText.Text = Value
    End Set
  End Property

  Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
    Dim mdiPanel As MDIPanels.MDIPanel = _
        BriroZo.Utils.Controls.FindFirstParentOfType(Of MDIPanels.MDIPanel)(Me.CloseButton)

    ' Once a panel is found, the method returns, so subscribers to CloseButtonClicked are not
    ' notified in that case.
    If Not mdiPanel Is Nothing Then
      mdiPanel.ClosePanel()
      Exit Sub
    End If

    OnCloseButtonClicked(EventArgs.Empty)
  End Sub

  Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
    OnPrintButtonClicked(EventArgs.Empty)
  End Sub

  ''' <summary>
  ''' This property reads and writes the button's own Visible flag.
  ''' </summary>
  <System.ComponentModel.DefaultValue(True)> _
  Public Property PrintButtonVisible() As Boolean
    Get
      Return Me.PrintButton.Visible
    End Get
    Set(ByVal value As Boolean)
      Me.PrintButton.Visible = value
    End Set
  End Property

End Class
End Namespace
