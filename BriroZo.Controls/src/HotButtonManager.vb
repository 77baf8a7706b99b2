Imports System.Windows.Forms

''' <summary>
''' Styles the assigned buttons: bold white on red when enabled, system colours when disabled. It
''' restyles them whenever EnabledChanged fires.
''' </summary>
Public Class HotButtonManager
    Inherits System.ComponentModel.Component

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'Instantiate other components
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NB: the Component Designer requires this method
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Private WithEvents _HotButton As Button
    Private WithEvents _CancelButton As Button
    Public Property HotButton() As Button
        Get
            Return _HotButton
        End Get
        Set(ByVal Value As Button)
            ' A replaced button stops being tracked and keeps its last styling.
            _HotButton = value
            If Not _HotButton Is Nothing Then UpdateButton(_HotButton)
        End Set
    End Property
    ''' <summary>
    ''' The button's colours are not restored.
    ''' </summary>
    Public Sub ResetHotButton()
        _HotButton = Nothing
    End Sub
    ''' <summary>
    ''' The designer writes this property only when a button is assigned.
    ''' </summary>
    Private Function ShouldSerializeHotButton() As Boolean
        Return Not _HotButton Is Nothing
    End Function

    Public Property CancelButton() As Button
        Get
            Return _CancelButton
        End Get
        Set(ByVal Value As Button)
            _CancelButton = value
            If Not _CancelButton Is Nothing Then UpdateButton(_CancelButton)
        End Set
    End Property
    Public Sub ResetCancelButton()
        _CancelButton = Nothing
    End Sub
    Private Function ShouldSerializeCancelButton() As Boolean
        Return Not _CancelButton Is Nothing
    End Function

    Private Sub EnabledChangedHandler(ByVal sender As Object, ByVal e As EventArgs) Handles _HotButton.EnabledChanged, _CancelButton.EnabledChanged
        UpdateButton(sender)
    End Sub

    ''' <summary>
    ''' Shared so that HotButton applies the same styling. Each font is derived from the current
    ''' font, so only its style changes.
    ''' </summary>
    Public Shared Sub UpdateButton(ByVal Button As Button)
        With Button
            Dim OldFont As Font = .Font
            If .Enabled Then
                .ForeColor = Color.White : .BackColor = Color.Red : .Font = New Font(.Font, FontStyle.Bold)
            Else
                .ForeColor = SystemColors.ControlText : .BackColor = SystemColors.Control : .Font = New Font(.Font, FontStyle.Regular)
            End If
            ' Only a font made here for this button is disposed, and only once the button has taken
            ' its new one (.NET keeps the font it holds when an equal one is set).
            Dim OwnFont As Font = Nothing
            If OwnFonts.TryGetValue(Button, OwnFont) AndAlso OwnFont Is OldFont AndAlso Not .Font Is OldFont Then OldFont.Dispose()
            OwnFonts.Remove(Button) : OwnFonts.Add(Button, .Font)
        End With
    End Sub

    ''' <summary>The font UpdateButton last gave each button; a button that is let go is dropped with it.</summary>
    Private Shared ReadOnly OwnFonts As New System.Runtime.CompilerServices.ConditionalWeakTable(Of Button, Font)
End Class
