Option Compare Text

Imports System.ComponentModel

Namespace Components
    ''' <summary>
    ''' Turns left-button down, move and up messages on Control into row drag events. Row numbers
    ''' come only from GetRowIndex handlers.
    ''' </summary>
    <DefaultEvent("GetRowIndex")> _
    Public Class RowDragHelper
        Inherits System.ComponentModel.Component

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            ' Runs the parameterless constructor first so the components container exists before
            ' registration.
            MyClass.New()

            'Required for Windows.Forms Class Composition Designer support
            If (container IsNot Nothing) Then
                ' The container then disposes this component along with the form.
                container.Add(Me)
            End If

        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()

            'This call is required by the component designer.
            InitializeComponent()

        End Sub

        'Component overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Component Designer
        Private components As System.ComponentModel.IContainer

        ' NOTE: The following procedure is required by the Component Designer
        ' It can be modified using the Windows Form Designer.  
        ' Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            components = New System.ComponentModel.Container()
        End Sub

#Region "Component-defined Events"
        ''' <summary>
        ''' A handler sets e.RowIndex for e.Point on e.Control. Leaving it Nothing means no row is
        ''' under the point, and a drag does not start.
        ''' </summary>
        Event GetRowIndex(ByVal sender As Object, ByVal e As GetRowIndexEventArgs)
        Class GetRowIndexEventArgs : Inherits EventArgs
            Public ReadOnly Control As Control
            Public ReadOnly Point As Point
            Public RowIndex As Integer? = Nothing
            Friend Sub New(ByVal Control As System.Windows.Forms.Control, ByVal Point As System.Drawing.Point)
                Me.Control = Control
                Me.Point = Point
            End Sub
        End Class
        Protected Sub OnGetRowIndex(ByVal e As GetRowIndexEventArgs)
            RaiseEvent GetRowIndex(Me, e)
        End Sub

        Event RowDragStart(ByVal sender As Object, ByVal e As RowDragHelperEventArgs)
        Protected Sub OnRowDragStart()
            ' The arguments copy StartIndex and EndIndex as they are at the moment of raising.
            RaiseEvent RowDragStart(Me, New RowDragHelperEventArgs(Me))
        End Sub

        Event RowDragging(ByVal sender As Object, ByVal e As RowDragHelperEventArgs)
        Protected Sub OnRowDragging()
            RaiseEvent RowDragging(Me, New RowDragHelperEventArgs(Me))
        End Sub

        Event RowDragComplete(ByVal sender As Object, ByVal e As RowDragHelperEventArgs)
        Protected Sub OnRowDragComplete()
            RaiseEvent RowDragComplete(Me, New RowDragHelperEventArgs(Me))
        End Sub
        Class RowDragHelperEventArgs : Inherits System.EventArgs

            Public ReadOnly Control As System.Windows.Forms.Control
            Public ReadOnly StartIndex As Integer
            Public ReadOnly EndIndex As Integer?
            ''' <summary>
            ''' Snapshot taken at construction; later changes to the helper do not alter it.
            ''' </summary>
            Friend Sub New(ByVal RowDragHelper As RowDragHelper)
                With RowDragHelper
                    Me.Control = .Control
                    Me.StartIndex = .StartIndex
                    Me.EndIndex = .EndIndex
                End With
            End Sub

            Public Overrides Function ToString() As String
                Return String.Format("RDH: {0},{1}", StartIndex, EndIndex.ToString)
            End Function
        End Class
#End Region

#Region "Lower-level event management"
        ''' <summary>
        ''' Hooks the window of the control assigned to Control.
        ''' </summary>
        Dim WithEvents WPM As New WndProcManager()
#End Region

        ' these variables are intended to represent the point of mouse clicks
        Public StartIndex As Integer? ' position where the drag was initiated
        Public EndIndex As Integer? ' position over which this component is currently hovering

#Region "Passive Hover Values"
#Region "Enabled"
        Dim _Enabled As Boolean = True
        <DefaultValue(True)> Property Enabled() As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal value As Boolean)
                ' Disabling while a drag is open ends it and raises RowDragComplete.
                If _Enabled.Equals(value) Then Exit Property
                _Enabled = value
                If Not _Enabled Then CompleteDrag()
            End Set
        End Property
#End Region

#Region "Control"
        Dim _Control As Control
        <DefaultValue(GetType(Object), "nothing")> _
        Property [Control]() As Control
            Get
                Return _Control
            End Get
            Set(ByVal value As Control)
                _Control = value
                If _Control Is Nothing Then
                    WPM.hWnd = IntPtr.Zero
                Else
                    ' Reading Handle creates the control's window if it does not exist yet.
                    WPM.hWnd = _Control.Handle
                End If
            End Set
        End Property
#End Region
#End Region

#Region "Control WndProc Events"
#Region "SuppressMouseFlags"
        ' This enumeration allows the suppression of inappropriate mouse events.
        ' For example, setting BeginDrag or Dragging without also suppressing 
        ' mousedown will cause the row to be highlighted when the drag begins.
        ' This in turn causes onpaint to be fired, and three conditions to be
        ' met in the control 1) mouse up or down, 2) hButtonDown event set and
        ' 3) conventional drag event fired.  If a drag cannot be completed for
        ' some reason, the hButtonDown event is not turned off so the control
        ' remains highlighted until it is moused over.
        <Flags()> _
        Enum SuppressMouseFlagsEnum
            ''' <summary>
            ''' A set flag marks that message as handled, so the control never processes it.
            ''' </summary>
            MouseDown = &H1
            MouseMove = &H2
            MouseUp = &H4
        End Enum

        ''' <summary>
        ''' By default only mouse moves are hidden from the control.
        ''' </summary>
        Dim _SuppressMouseFlags As SuppressMouseFlagsEnum = SuppressMouseFlagsEnum.MouseMove
        <DefaultValue(GetType(SuppressMouseFlagsEnum), "MouseMove")> _
        Property SuppressMouseFlags() As SuppressMouseFlagsEnum
            Get
                Return _SuppressMouseFlags
            End Get
            Set(ByVal value As SuppressMouseFlagsEnum)
                _SuppressMouseFlags = value
            End Set
        End Property
#End Region

        Private Sub WPM_WndProc(ByRef m As System.Windows.Forms.Message, ByRef Handled As Boolean) Handles WPM.WndProc
            ' While disabled, every message goes to the control unchanged and no drag state
            ' changes.
            If Not Enabled Then Exit Sub
            Select Case m.Msg
                Case Win32.Messages.WM_LBUTTONDOWN
                    Handled = (SuppressMouseFlags And SuppressMouseFlagsEnum.MouseDown) = SuppressMouseFlagsEnum.MouseDown
                    StartIndex = GetRowIndexCaller(Win32.HelperFunctions.LParamToPoint(m.LParam))
                    EndIndex = StartIndex
                    ' The drag opens only when the press lands on a row.
                    If StartIndex IsNot Nothing Then OnRowDragStart()
                Case Win32.Messages.WM_MOUSEMOVE
                    Handled = (SuppressMouseFlags And SuppressMouseFlagsEnum.MouseMove) = SuppressMouseFlagsEnum.MouseMove
                    ' Handled is set above this check, so the suppression flags apply even when no
                    ' drag is open.
                    If StartIndex Is Nothing Then Exit Sub
                    Dim NewIndex As Integer? = GetRowIndexCaller(Win32.HelperFunctions.LParamToPoint(m.LParam))
                    ' Nullable equality also matches two Nothing values, so moving within the area
                    ' outside the rows raises nothing.
                    If NewIndex.Equals(EndIndex) Then Exit Sub ' it's already at this index
                    EndIndex = NewIndex
                    OnRowDragging()
                Case Win32.Messages.WM_LBUTTONUP
                    Handled = (SuppressMouseFlags And SuppressMouseFlagsEnum.MouseUp) = SuppressMouseFlagsEnum.MouseUp
                    If StartIndex Is Nothing Then Exit Sub
                    ' Nothing when the button is released off a row; the completion event is still
                    ' raised.
                    EndIndex = GetRowIndexCaller(Win32.HelperFunctions.LParamToPoint(m.LParam))
                    Me.CompleteDrag()
            End Select
        End Sub
#End Region

#Region "Public Methods"
        Sub ResetDrag()
            ResetDrag(False)
        End Sub

        ''' <summary>
        ''' Ends the segment covered so far and starts the next one from the current row. Example:
        ''' after a drag from 2 to 5, RowDragComplete reports 2,5, then RowDragStart reports 5,5.
        ''' With Silent set, the start moves without raising either event.
        ''' </summary>
        Sub ResetDrag(ByVal Silent As Boolean)
            If StartIndex Is Nothing Then Exit Sub
            If StartIndex.Equals(EndIndex) Then Exit Sub ' collapsed range
            If Not Silent Then OnRowDragComplete()
            StartIndex = EndIndex ' reset start index
            ' If EndIndex was Nothing, the drag is now closed and no restart occurs.
            If Not Silent AndAlso StartIndex IsNot Nothing Then
                ' restart a drag if the mouse button is still down
                OnRowDragStart()
            End If
        End Sub

        Sub CompleteDrag()
            If StartIndex Is Nothing Then Exit Sub
            ' Raised before the indices are cleared, so handlers still see them.
            OnRowDragComplete()
            StartIndex = Nothing
            EndIndex = Nothing
        End Sub

        Protected Function GetRowIndexCaller(ByVal p As System.Drawing.Point) As Integer?
            Dim getrowindex_e As New GetRowIndexEventArgs(Control, p)
            ' All handlers share one args object, so the last handler to set RowIndex wins. With
            ' no handler, the result is Nothing.
            OnGetRowIndex(getrowindex_e)
            Return getrowindex_e.RowIndex
        End Function
#End Region
    End Class
End Namespace
