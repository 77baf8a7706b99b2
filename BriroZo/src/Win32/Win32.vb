Option Strict On

' BriroZo.Win32: the window helpers that Utils/UI/Forms.vb, AlsazoComboBox, CheckedListBoxEx and
' RowDragHelper call. There is no user32 under Mono, so each member does its work through the managed
' WinForms objects that own the handles.
Namespace Win32

    Public Module Messages
        Public Const WM_MOUSEMOVE As Integer = &H200
        Public Const WM_LBUTTONDOWN As Integer = &H201
        Public Const WM_LBUTTONUP As Integer = &H202
        Public Const WM_LBUTTONDBLCLK As Integer = &H203
        Public Const WM_RBUTTONDOWN As Integer = &H204
        Public Const WM_SYSCOMMAND As Integer = &H112
        Public Const WM_USER As Integer = &H400
    End Module

    Namespace Structures
        Public Structure RECT
            Public Left As Integer
            Public Top As Integer
            Public Right As Integer
            Public Bottom As Integer

            Public Shared Function FromRectangle(ByVal R As Rectangle) As RECT
                Return New RECT With {.Left = R.Left, .Top = R.Top, .Right = R.Right, .Bottom = R.Bottom}
            End Function

            Public Function ToRectangle() As Rectangle
                Return Rectangle.FromLTRB(Left, Top, Right, Bottom)
            End Function
        End Structure

        Public Structure WINDOWPLACEMENT
            Public ShowCmd As FormWindowState
            Public NormalPosition As RECT
        End Structure
    End Namespace

    Public NotInheritable Class HelperFunctions
        Private Sub New()
        End Sub

        ''' <summary>The low word of a mouse message's LParam is x, the high word y, both signed.</summary>
        Public Shared Function LParamToPoint(ByVal LParam As IntPtr) As Point
            Dim Value As Long = LParam.ToInt64
            Dim X As Integer = CInt(Value And &HFFFFL), Y As Integer = CInt((Value >> 16) And &HFFFFL)
            If X > &H7FFF Then X -= &H10000
            If Y > &H7FFF Then Y -= &H10000
            Return New Point(X, Y)
        End Function

        ''' <summary>The handle of the text box inside a drop-down combo, or IntPtr.Zero when it has none.</summary>
        Public Shared Function FindComboBoxEdithWnd(ByVal ComboBox As ComboBox) As IntPtr
            If ComboBox Is Nothing OrElse Not ComboBox.IsHandleCreated Then Return IntPtr.Zero
            For Each Child As Control In ComboBox.Controls
                If TypeOf Child Is TextBoxBase Then Return Child.Handle
            Next
            Return IntPtr.Zero
        End Function
    End Class

    Public NotInheritable Class user32
        Private Sub New()
        End Sub

        Public Shared Function InvalidateRect(ByVal hWnd As IntPtr, ByVal lpRect As IntPtr, ByVal bErase As Boolean) As Boolean
            Dim C As Control = Control.FromHandle(hWnd)
            If C Is Nothing Then Return False
            C.Invalidate()
            Return True
        End Function

        Public Shared Function InvalidateRect(ByVal hWnd As IntPtr, ByVal lpRect As Structures.RECT, ByVal bErase As Boolean) As Boolean
            Dim C As Control = Control.FromHandle(hWnd)
            If C Is Nothing Then Return False
            C.Invalidate(lpRect.ToRectangle)
            Return True
        End Function

        Public NotInheritable Class Managed
            Private Sub New()
            End Sub

            ''' <summary>NormalPosition holds the bounds the form has, or returns to when minimized or maximized.</summary>
            Public Shared Function GetWindowPlacement(ByVal F As Form) As Structures.WINDOWPLACEMENT
                Dim Bounds As Rectangle = If(F.WindowState = FormWindowState.Normal, F.Bounds, F.RestoreBounds)
                Return New Structures.WINDOWPLACEMENT With {.ShowCmd = F.WindowState, .NormalPosition = Structures.RECT.FromRectangle(Bounds)}
            End Function

            ''' <summary>Mono's text boxes have no inner margins: the edit keeps its default layout.</summary>
            Public Shared Sub SetTextboxMargins(ByVal hWnd As IntPtr, ByVal LeftMargin As UShort, ByVal RightMargin As UShort)
            End Sub
        End Class
    End Class

End Namespace
