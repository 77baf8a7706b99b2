''' <summary>
''' Shows the hot button in white on red while it is enabled. A cancel button is shown only while it
''' is enabled.
''' </summary>
Public Class HotButtonManager
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Private WithEvents _HotButton As System.Windows.Forms.Button
    Private WithEvents _CancelButton As System.Windows.Forms.Button

    ''' <summary>
    ''' When disabled, the hot button gets system colours back. It is hidden only if a CancelButton
    ''' is assigned.
    ''' </summary>
    Private Sub HotButton_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _HotButton.EnabledChanged
        Dim btn As Button = sender
        If btn.Enabled Then
            btn.Visible = True
            btn.ForeColor = Color.White
            btn.BackColor = Color.Red
        Else
            If Not CancelButton Is Nothing Then
                btn.Visible = False
            End If
            btn.ForeColor = SystemColors.ControlText
            btn.BackColor = SystemColors.Control
        End If
        btn = Nothing
    End Sub

    Private Sub CancelButton_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CancelButton.EnabledChanged
        Dim btn As Button = sender
        ' The cancel button stays visible exactly while it is enabled.
        btn.Visible = btn.Enabled
        btn = Nothing
    End Sub

    Public Property HotButton() As Button
        Get
            Return _HotButton
        End Get
        Set(ByVal Value As Button)
            ' Assigning to the WithEvents field moves the EnabledChanged handler to the new
            ' button. No styling is applied until Enabled next changes.
            _HotButton = Value
        End Set
    End Property

    Public Property CancelButton() As Button
        Get
            Return _CancelButton
        End Get
        Set(ByVal Value As Button)
            _CancelButton = Value
        End Set
    End Property

End Class
