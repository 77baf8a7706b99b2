' Provides a panel hosted by an MDIPanelManagerForm. The panel becomes the form's active panel
' while it holds focus, and it is cleared from that role when focus leaves. Pressing F5 raises
' RefreshData instead of running normal key handling, and Touch raises Touched. The Loaded flag
' turns on once loading completes. Placing the panel under a parent that is not an
' MDIPanelManagerForm throws at run time.
Option Compare Text

Imports DorraNex.Common.MDIPanels.MDIPanelManagerForm

Namespace MDIPanels
  Public Partial Class MDIPanel

    Public Event RefreshData(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event Touched(ByVal sender As Object, ByVal e As System.EventArgs)


#Region "Constructors"
    Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region


#Region "Events"
    Protected Friend Overridable Sub OnRefreshData(ByVal e As EventArgs)
      RaiseEvent RefreshData(Me, e)
    End Sub

    Protected Friend Overridable Sub OnTouched(ByVal e As EventArgs)
      RaiseEvent Touched(Me, e)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
      MyBase.OnLoad(e)
      ' Set after the base call, so handlers of the Load event still see Loaded as False.
      Loaded = True
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
      Select Case (e.KeyCode)
        Case Keys.F5
          ' F5 is consumed here and is not passed to the base handler.
          OnRefreshData(EventArgs.Empty)
        Case Else
          MyBase.OnKeyDown(e)
      End Select
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
      MyBase.OnEnter(e)
      If ParentForm IsNot Nothing Then
        ' The form's setter docks, shows and focuses this panel and then raises
        ' ActivePanelChanged.
        ParentForm.ActiveMDIPanel = Me
      End If
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
      MyBase.OnLeave(e)
      If (ParentForm IsNot Nothing) Then
        ' Clearing the active panel also empties the panel part of the form's caption.
        ParentForm.ActiveMDIPanel = Nothing
      End If
    End Sub

    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
      ' The check runs before the base call, so ParentChanged is never raised for a rejected
      ' parent. The check is skipped when IsRunTime returns False.
      If BriroZo.Utils.Development.IsRunTime() AndAlso Me.Parent IsNot Nothing AndAlso Not TypeOf Me.Parent Is MDIPanelManagerForm Then
        Throw New InvalidOperationException("MDIPanels can only be children of forms that inheit from MDIPanelManagerForm")
      End If
      MyBase.OnParentChanged(e)
    End Sub
#End Region


#Region "Properties"
    Protected prop_Text As String = String.Empty
    Public Property Loaded() As Boolean
      Get
        Return _Loaded
      End Get
      Private Set(ByVal value As Boolean)
        _Loaded = value
      End Set
    End Property
    Private _Loaded As Boolean = False

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.Browsable(True)> _
    Public Overrides Property Text() As String
      Get
        Return prop_Text
      End Get
      Set(ByVal Value As String)
        ' Stored trimmed, so "  Orders " becomes "Orders". The manager form copies this value into
        ' its caption when the panel becomes active.
        prop_Text = Value.Trim()
      End Set
    End Property

    Public Shadows ReadOnly Property ParentForm() As MDIPanelManagerForm
      Get
        ' The cast depends on the parent type that OnParentChanged enforces.
        Return CType(MyBase.ParentForm, MDIPanelManagerForm)
      End Get
    End Property

#End Region

#Region "Public Functions"
    Public Overridable Sub ClosePanel()
      Dispose()
    End Sub

    'Use this to notify user of changes (ex: asterick in title bar)
    Public Sub Touch()
      OnTouched(EventArgs.Empty)
    End Sub
#End Region

  End Class
End Namespace
