Option Strict On

' BriroZo.Win32API: the older name of the window helpers, as DorraNex.Common.Controls, BriroZo.Controls and BriroZo.WindowStateManager call them (Win32.vb holds
' the helpers themselves). No user32 under Mono: the members act on the WinForms objects behind the handles.
Namespace Win32API

    Public NotInheritable Class HelperFunctions
        Private Sub New()
        End Sub

        Public Shared Function LParamToPoint(ByVal LParam As IntPtr) As Point
            Return Win32.HelperFunctions.LParamToPoint(LParam)
        End Function
    End Class

    Public NotInheritable Class user32
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Queues the message for the control that owns hWnd: its WndProc gets it from the message loop,
        ''' after the caller has returned. False when no control of this program owns the handle.
        ''' </summary>
        Public Shared Function PostMessageA(ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Boolean
            Dim Target As Control = Control.FromHandle(New IntPtr(hWnd))
            If Target Is Nothing Then Return False
            Dim WndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Target.BeginInvoke(New MethodInvoker(Sub()
                                                      Dim Args() As Object = {Message.Create(Target.Handle, wMsg, New IntPtr(wParam), New IntPtr(lParam))}
                                                      WndProc.Invoke(Target, Args)
                                                  End Sub))
            Return True
        End Function
    End Class

    Public NotInheritable Class WindowFunctions
        Private Sub New()
        End Sub

        Public Structure ManagedRect
            Public left As Integer
            Public top As Integer
            Public right As Integer
            Public bottom As Integer
        End Structure

        Public Structure ManagedWindowPlacement
            Public showCmd As FormWindowState
            Public normalPosition As ManagedRect
        End Structure

        ''' <summary>normalPosition holds the bounds the form has, or returns to when minimized or maximized.</summary>
        Public Shared Function GetManagedWindowPlacement(ByVal hWnd As Integer) As ManagedWindowPlacement
            Dim F As Form = TryCast(Control.FromHandle(New IntPtr(hWnd)), Form)
            If F Is Nothing Then Return New ManagedWindowPlacement
            Dim R As Win32.Structures.RECT = Win32.user32.Managed.GetWindowPlacement(F).NormalPosition
            Return New ManagedWindowPlacement With {.showCmd = F.WindowState, _
                .normalPosition = New ManagedRect With {.left = R.Left, .top = R.Top, .right = R.Right, .bottom = R.Bottom}}
        End Function
    End Class

End Namespace
