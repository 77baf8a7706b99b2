' Intercepts the window messages of any window handle, with no visual interface of its own. A
' private NativeWindow subclass is attached to the handle given through hWnd. Each message it
' receives is raised as the public WndProc event. A handler that sets Handled to True stops the
' window's default processing of that message. Setting Enabled to False lets every message pass
' straight through without raising the event.
Option Compare Text

Imports System.ComponentModel

Namespace Components
    ''' <summary>
    ''' Provides a class for intercepting a control's WndProc procedure.  
    ''' Intended to be used without visual interface.
    ''' </summary>
    <DefaultEvent("WndProc")> _
    Public Class WndProcManager : Implements IDisposable

        Private Class WndProcHandler : Inherits NativeWindow
            Friend Event HandledWndProc(ByRef m As System.Windows.Forms.Message, ByRef Handled As Boolean)
            Public Enabled As Boolean = True
            ''' <summary>
            ''' When Enabled is True, this raises HandledWndProc with Handled starting as False,
            ''' then decides whether the base window procedure runs.
            ''' </summary>
            Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
                ' process any event that has been selectively installed
                If Enabled Then
                    Dim Handled As Boolean = False
                    RaiseEvent HandledWndProc(m, Handled)
                    ' If any handler has set Handled, MyBase.WndProc is skipped and the window
                    ' never receives the message.
                    If Handled Then Exit Sub
                End If
                MyBase.WndProc(m)
            End Sub
        End Class

        Public Event WndProc(ByRef m As System.Windows.Forms.Message, ByRef Handled As Boolean)

        Dim WithEvents wph As New WndProcHandler

        Private Sub wph_HandledWndProc(ByRef m As System.Windows.Forms.Message, ByRef Handled As Boolean) Handles wph.HandledWndProc
            RaiseEvent WndProc(m, Handled)
        End Sub

        <DefaultValue(True)> Property Enabled() As Boolean
            Get
                Return wph.Enabled
            End Get
            Set(ByVal Value As Boolean)
                wph.Enabled = Value
            End Set
        End Property

        <Browsable(False), EditorBrowsable(EditorBrowsableState.Always), _
            DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Property hWnd() As IntPtr
            Get
                Return wph.Handle
            End Get
            Set(ByVal Value As IntPtr)
                ' The previous handle is detached before the new one is attached, so the wrapper
                ' never keeps a stale subclass.
                ReleaseHandle()
                wph.AssignHandle(Value)
            End Set
        End Property

        Public Sub ReleaseHandle()
            If wph.Handle <> IntPtr.Zero Then
                wph.ReleaseHandle()
            End If
        End Sub

        Private HasDisposed As Boolean = False
        Protected Overridable Overloads Sub Dispose(ByVal Disposing As Boolean)
            ' HasDisposed makes repeated Dispose calls do nothing after the first.
            If HasDisposed Then Exit Sub
            If Disposing Then ReleaseHandle()
            HasDisposed = True
        End Sub

        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class
End Namespace
