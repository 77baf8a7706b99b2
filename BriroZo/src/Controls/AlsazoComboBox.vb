' Extends the WinForms combo box so the text-entry child window inside it can be subclassed and
' given left and right text margins, and so its text can be trimmed on validation. A nested
' NativeWindow attaches to that child each time the combo's handle is created. It routes every
' message it gets, through an event, back to the combo, whose overridable EditBoxWndProc decides
' whether to pass the message on. The margin properties store their values and push them through
' user32, and they are pushed again the first time the combo becomes visible with an edit handle
' attached.
Imports BriroZo.Win32


Namespace Controls
Public Class AlsazoComboBox : Inherits System.Windows.Forms.ComboBox

#Region " Line Editor Window "

    ''' <summary>
    ''' Wraps the combo's edit child window. The message travels ByRef through the event, so any
    ''' change a handler makes to it, such as its Result, is what this window procedure hands back.
    ''' </summary>
    Protected Class EditBoxWindow : Inherits System.Windows.Forms.NativeWindow

        Friend Event EditBoxWndProc(ByRef m As System.Windows.Forms.Message)

        ''' <summary>
        ''' No default processing happens here: a message reaches MyBase.WndProc only if a handler
        ''' calls CallBaseWndProc.
        ''' </summary>
        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            RaiseEvent EditBoxWndProc(m)
        End Sub

        Friend Sub CallBaseWndProc(ByRef m As System.Windows.Forms.Message)
            MyBase.WndProc(m)
        End Sub

        ''' <summary>
        ''' A NativeWindow holds one handle at a time, so any earlier edit handle is released before
        ''' the one found for the current combo is assigned. This runs again on every combo handle
        ''' creation.
        ''' </summary>
        Public Sub AttachComboEditHandle()
            If Handle <> IntPtr.Zero Then ReleaseHandle()
            AssignHandle(HelperFunctions.FindComboBoxEdithWnd(ComboBox))
        End Sub

        Private WithEvents ComboBox As System.Windows.Forms.ComboBox
        Public Sub New(ByVal ComboBox As System.Windows.Forms.ComboBox)
            MyBase.New()
            Me.ComboBox = ComboBox
        End Sub

#Region " Simple invalidation functions "
        Public Shadows Sub Invalidate()
            Invalidate(False)
        End Sub
        Public Shadows Sub Invalidate(ByVal R As System.Drawing.Rectangle)
            Invalidate(R, False)
        End Sub
        ''' <summary>
        ''' Passing IntPtr.Zero as the rectangle makes InvalidateRect mark the whole client area of
        ''' the edit window.
        ''' </summary>
        Public Shadows Sub Invalidate(ByVal EraseBackground As Boolean)
            user32.InvalidateRect(Handle, IntPtr.Zero, EraseBackground)
        End Sub
        Public Shadows Sub Invalidate(ByVal R As System.Drawing.Rectangle, ByVal EraseBackground As Boolean)
            user32.InvalidateRect(Handle, Structures.RECT.FromRectangle(R), EraseBackground)
        End Sub
#End Region

        Private Sub ComboBox_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox.HandleCreated
            AttachComboEditHandle()
        End Sub

    End Class

#End Region

    ''' <summary>
    ''' This is created with the field initializers, before the combo's handle exists, so its
    ''' HandleCreated subscription is already in place when the first handle is made.
    ''' </summary>
    Protected WithEvents EditBox As New EditBoxWindow(Me)


    ''' <summary>
    ''' Derived classes override this to intercept edit messages; an override that skips
    ''' EditBox.CallBaseWndProc stops the edit window's default handling of that message.
    ''' </summary>
    Protected Overridable Sub EditBoxWndProc(ByRef m As System.Windows.Forms.Message) Handles EditBox.EditBoxWndProc
        EditBox.CallBaseWndProc(m)
    End Sub

    ''' <summary>
    ''' CUShort accepts 0 to 65535. The setters reject negatives, and a value above 65535 throws
    ''' OverflowException here.
    ''' </summary>
    Protected Sub UpdateMargins()
        user32.Managed.SetTextboxMargins(EditBox.Handle, CUShort(_EditorMarginLeft), CUShort(_EditorMarginRight))
    End Sub

    Private _EditorMarginLeft As Integer = 0
    <System.ComponentModel.DefaultValue(0)> _
    Public Property EditorMarginLeft() As Integer
        Get
            Return _EditorMarginLeft
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Throw New ArgumentException("EditorMargins cannot be less than zero")
            _EditorMarginLeft = Value
            UpdateMargins()
        End Set
    End Property

    Private _EditorMarginRight As Integer = 0
    <System.ComponentModel.DefaultValue(0)> _
    Public Property EditorMarginRight() As Integer
        Get
            Return _EditorMarginRight
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Throw New ArgumentException("EditorMargins cannot be less than zero")
            _EditorMarginRight = Value
            UpdateMargins()
        End Set
    End Property

    ''' <summary>
    ''' Held as Integer: CInt(True) is -1 and CInt(False) is 0, so the default of -1 means on, and
    ''' the If in OnValidating treats any nonzero value as True.
    ''' </summary>
    Private _AutoTrimText As Integer = -1
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AutoTrimText() As Boolean
        Get
            Return _AutoTrimText
        End Get
        Set(ByVal Value As Boolean)
            _AutoTrimText = CInt(Value)
        End Set
    End Property


    ''' <summary>
    ''' Trimming happens before the base raises Validating, so handlers see the trimmed text.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If _AutoTrimText Then Me.Text = Me.Text.Trim
        MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
        MyBase.OnVisibleChanged(e)
        ' A Static local in an instance method keeps one value per control instance, so the
        ' margins are pushed here only once per combo: the first time it is visible with an edit
        ' handle attached.
        Static bAlreadySet As Boolean = False
        If bAlreadySet = False AndAlso Visible AndAlso EditBox.Handle <> IntPtr.Zero Then
            UpdateMargins()
            bAlreadySet = True
        End If
    End Sub

End Class
End Namespace
