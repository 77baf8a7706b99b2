' Hosts MDIPanel controls and tracks which one is active, building the window caption from that
' panel's text and a separate base text. Setting ActiveMDIPanel adds a new panel docked to fill
' the form, brings it to the front, focuses it and raises ActivePanelChanged. Panels set this
' property themselves on Enter and Leave. F5 pressed on the form is forwarded to the active panel
' as a refresh request, and commands are broadcast through ProcessCommand.
Option Compare Text

Imports System.Windows.Forms
Namespace MDIPanels
  Public Partial Class MDIPanelManagerForm

#Region "Constructor"
    Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Private Variables"
    Private PanelStack As New Stack(Of MDIPanel)
#End Region


#Region "Events"
    Public Event ActivePanelChanged(ByVal sender As Object, ByVal e As ActiveMDIPanelChangedEventArgs)
    Protected Sub OnActivePanelChanged(ByVal e As ActiveMDIPanelChangedEventArgs)
      RaiseEvent ActivePanelChanged(Me, e)
    End Sub

    Public Class ActiveMDIPanelChangedEventArgs
      Inherits EventArgs
      Public ReadOnly MDIPanel As MDIPanel

      Public Sub New(ByVal MDIPanel As MDIPanel)
        Me.MDIPanel = MDIPanel
      End Sub

    End Class

    Public Event ProcessCommand(ByVal Command As String, ByVal e As EventArgs)
    Public Overridable Sub OnProcessCommand(ByVal Command As String, Optional ByVal e As EventArgs = Nothing)
      ' Nothing becomes EventArgs.Empty, so handlers never receive a null argument.
      RaiseEvent ProcessCommand(Command, IIf(e Is Nothing, EventArgs.Empty, e))
    End Sub
#End Region

#Region "Properties"
    Protected _ActiveMDIPanel As MDIPanel
    Public Property ActiveMDIPanel() As MDIPanel
      Get
        Return _ActiveMDIPanel
      End Get
      Set(ByVal value As MDIPanel)
        ' Focus below makes the panel's OnEnter assign itself again. Because the field is already
        ' updated by then, this early return stops the recursion and prevents a second
        ' ActivePanelChanged.
        If value Is _ActiveMDIPanel Then
          Exit Property
        End If
        ' The wait cursor stays on while the panel is added and while ActivePanelChanged handlers
        ' run.
        Application.UseWaitCursor = True
        _ActiveMDIPanel = value
        If _ActiveMDIPanel Is Nothing Then
          Text = String.Empty
        Else
          Text = _ActiveMDIPanel.Text
          With _ActiveMDIPanel
            ' Each panel is added to Controls only once, and later activations just show it and
            ' bring it forward.
            If Not Controls.Contains(_ActiveMDIPanel) Then
              .Dock = DockStyle.Fill
              .DockPadding.All = 0
              Controls.Add(value)
            End If
            .Visible = True
            .BringToFront()
            .Focus()
          End With
        End If
        OnActivePanelChanged(New ActiveMDIPanelChangedEventArgs(_ActiveMDIPanel))
        Application.UseWaitCursor = False
      End Set
    End Property

    Protected _Text As String = String.Empty
    Public Overrides Property Text() As String
      Get
        Return _Text
      End Get
      Set(ByVal value As String)
        ' Nothing is stored as an empty string so that UpdateText can read Length safely.
        _Text = IIf(value Is Nothing, String.Empty, value)
        Me.UpdateText()
      End Set
    End Property

    Protected _TextBase As String = String.Empty
    Public Property TextBase() As String
      Get
        Return _TextBase
      End Get
      Set(ByVal value As String)
        _TextBase = IIf(value Is Nothing, String.Empty, value)
        Me.UpdateText()
      End Set
    End Property

#End Region

    Protected Sub UpdateText()
      Dim Hyphen As Boolean = _TextBase.Length > 0 AndAlso _Text.Length > 0
      ' For example, Text "Orders" with TextBase "Sales" gives "Orders - Sales". With Text empty
      ' the caption is just "Sales", with no hyphen.
      MyBase.Text = _Text & IIf(Hyphen, " - ", String.Empty) & _TextBase
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
      If e.KeyCode = Keys.F5 Then
        If _ActiveMDIPanel IsNot Nothing Then
          ' A handled F5 stops here. Without an active panel it falls through to the base handler.
          _ActiveMDIPanel.OnRefreshData(EventArgs.Empty)
          Exit Sub
        End If
      End If
      MyBase.OnKeyDown(e)
    End Sub
  End Class
End Namespace
