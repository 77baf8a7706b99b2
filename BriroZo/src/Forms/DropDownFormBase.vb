' Base form for borderless pop-ups that drop below a parent control. DropDown records the parent,
' presets a Cancel result, calls the overridable Reset hook and hands off to DropFormDown. The
' form closes through Hide(DialogResult), which is reached on Escape, on losing focus, or when
' called directly. Hide raises DropDownFormClosed with the result and the parent, and only then
' clears the parent. Outside the designer the border style is limited to none or the tool-window
' styles.
Option Strict On

Imports BriroZo.Utils.UI.Forms

Imports System.Drawing
Imports System.Windows.Forms

Namespace Forms
Public Class DropDownFormBase : Inherits Form

#Region "Event Definitions and Raising"

    Public Event DropDownFormClosed As DropDownFormClosedEventHandler
    ''' <summary>
    ''' The parent is cleared only after the event is raised, so handlers can still read it from the
    ''' form or from the arguments.
    ''' </summary>
    Protected Overridable Sub OnDropDownFormClosed(ByVal e As DropDownFormClosedEventArgs)
        RaiseEvent DropDownFormClosed(Me, e)
        _ParentControl = Nothing
    End Sub

    Public Class DropDownFormClosedEventArgs : Inherits EventArgs
        ''' <summary>
        ''' These values are captured when the arguments are built, so they stay valid after the
        ''' parent is cleared.
        ''' </summary>
        Public ReadOnly DialogResult As DialogResult, ParentControl As Control
        Public Sub New(ByVal F As DropDownFormBase)
            With F
                DialogResult = .DialogResult
                ParentControl = .ParentControl
            End With
        End Sub
    End Class

    Public Delegate Sub DropDownFormClosedEventHandler(ByVal sender As Object, ByVal e As DropDownFormClosedEventArgs)

#End Region

#Region "Constructor"

    Protected Sub New()
        MyBase.New()

        FormBorderStyle = FormBorderStyle.None
        ' KeyPreview lets OnKeyDown see Escape even when a child control has the focus.
        KeyPreview = True
        BackColor = SystemColors.Window
        SizeGripStyle = SizeGripStyle.Show
    End Sub

#End Region

#Region "Overriden Methods"

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)

        Try
            ' The Static renderer is created once per form; where visual styles are unavailable it
            ' throws, and the empty Catch skips drawing the border.
            Static Renderer As New System.Windows.Forms.VisualStyles.VisualStyleRenderer(System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox.TextEdit.Normal)
            Using p As New Pen(Renderer.GetColor(System.Windows.Forms.VisualStyles.ColorProperty.BorderColor))
                e.Graphics.DrawRectangle(p, 0, 0, Me.Width - 1, Me.Height - 1)
            End Using
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Set while Hide runs, because hiding deactivates the form and OnDeactivate would otherwise
    ''' hide it again and raise the closed event twice.
    ''' </summary>
    Private BypassDeactivate As Boolean = False

    Protected Overrides Sub OnDeactivate(ByVal e As System.EventArgs)
        MyBase.OnDeactivate(e)
        If BypassDeactivate Then Exit Sub
        ' Clicking away from the form counts as a cancel.
        Hide(System.Windows.Forms.DialogResult.Cancel)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            e.Handled = True
            Hide(System.Windows.Forms.DialogResult.Cancel)
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

#End Region

#Region "Overriden Properties"

    Public Shadows Property FormBorderStyle() As FormBorderStyle
        <DebuggerHidden()> _
        Get
            Return MyBase.FormBorderStyle
        End Get
        <DebuggerHidden()> _
        Set(ByVal value As FormBorderStyle)
            ' The designer may set any style; at run time other values throw.
            If DesignMode Then
                MyBase.FormBorderStyle = value
            Else
                Select Case value
                    Case FormBorderStyle.None, _
                         FormBorderStyle.FixedToolWindow, _
                         FormBorderStyle.SizableToolWindow
                        MyBase.FormBorderStyle = value
                    Case Else
                        Throw New Exceptions.EnumValueNotAllowedException(value, "The value {0} is not allowed for forms inheriting from DropDownFormBase")
                End Select
            End If
        End Set
    End Property

#End Region

#Region "Public Methods"

    Public Sub DropDown(ByVal ParentControl As Control)
        ' Keeps the form's current width.
        DropDown(ParentControl, Width)
    End Sub

    Public Sub DropDown(ByVal ParentControl As Control, ByVal MatchParentWidth As Boolean)
        DropDown(ParentControl, If(MatchParentWidth, ParentControl.Width, Width))
    End Sub

    Public Sub DropDown(ByVal ParentControl As Control, ByVal Width As Integer)
        _ParentControl = ParentControl
        ' Cancel is the default, so a close by deactivation or Escape reports Cancel unless Hide
        ' is given another result.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Reset()
        DropFormDown(Me, ParentControl, Width)
    End Sub

    Public Overloads Sub Hide(ByVal DialogResult As System.Windows.Forms.DialogResult)
        BypassDeactivate = True
        Me.DialogResult = DialogResult
        Hide()
        ' The result is set before the event, so the event arguments capture it.
        OnDropDownFormClosed(New DropDownFormClosedEventArgs(Me))
        BypassDeactivate = False
    End Sub

    ''' <summary>
    ''' Hook for derived forms to clear their state before each drop-down; the base does nothing.
    ''' </summary>
    Public Overridable Sub Reset()
    End Sub

#End Region

#Region "Public Properties"

    Private _ParentControl As Control
    Public ReadOnly Property ParentControl() As Control
        Get
            Return _ParentControl
        End Get
    End Property

#End Region

End Class
End Namespace
