Imports BriroZo.Win32
Imports BriroZo.Win32.HelperFunctions
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing


''' <summary>
''' Adds Drag &amp; Drop list moving functionality to a list control
''' </summary>
<ToolboxBitmapAttribute(GetType(ListBox)), _
ToolboxItem(True)> _
Public Class DragListBox : Inherits ListBox
    ''' <summary>
    ''' Raised by SwapRows, AddItem and RenameSelected after the list has changed.
    ''' </summary>
    Public Event DataChanged()

#Region " Properties and Variables "
    ''' <summary>
    ''' When true, drag &amp; drop responds outside the control. When false, mouse-up
    ''' events that occur outside the control do not initiate a drop.
    ''' </summary>
    Protected _AllowDragOutside As Boolean = True
    ''' <summary>
    ''' When False, no mouse capture is taken on button-down, so mouse moves outside the list
    ''' are not seen by this control.
    ''' </summary>
    Public Property AllowDragOutside() As Boolean
        Get
            Return _AllowDragOutside
        End Get
        Set(ByVal Value As Boolean)
            _AllowDragOutside = Value
        End Set
    End Property

#End Region


#Region " Mouse an Key events "
    ''' <summary>
    ''' Reorders by dragging at the message level. The pressed item follows the pointer and
    ''' moves each time the pointer enters another row.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Drag state variable
        Static nDragIndex As Integer = -1

        Select Case m.Msg
            Case Win32.WM_LBUTTONDOWN
                ' Takes focus so the Ctrl+arrow and edit keys in OnKeyDown act on the list
                ' just clicked.
                Focus()

                Dim pt As Point = LParamToPoint(m.LParam)
                nDragIndex = IndexFromPoint(pt)
                If nDragIndex <> -1 Then
                    ' Set up a capture so that we can watch mouse events
                    ' even if they happen outside of the listbox...
                    If _AllowDragOutside Then _
                        Capture = True

                    ' select item
                    SelectedIndex = nDragIndex
                End If

            Case Win32.WM_MOUSEMOVE
                If nDragIndex <> -1 Then
                    ' This message is being delivered because of a mouse move...
                    Dim pt As Point = LParamToPoint(m.LParam)
                    ' Uses the exact-hit version, so moving over blank space or outside the
                    ' items leaves the order unchanged.
                    Dim nDropIndex = IndexFromPointEx(pt)
                    ' A fast move can skip rows. SwapRows then moves the item straight to the
                    ' row under the pointer, e.g. from 1 to 4, which shifts items 2 to 4 up by
                    ' one.
                    If nDropIndex <> -1 AndAlso nDropIndex <> nDragIndex Then
                        ' Swap the items!
                        SwapRows(nDragIndex, nDropIndex)
                        nDragIndex = nDropIndex
                        ' Returning before the base call keeps the native list from also
                        ' handling this move.
                        m.Result = IntPtr.Zero
                        Exit Sub
                    End If
                End If

            Case Win32.WM_LBUTTONUP
                ' Released on every button-up, even when no capture was taken, and the drag
                ' ends. The message still reaches the base below.
                Capture = False
                nDragIndex = -1
        End Select

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Swaps two rows
    ''' </summary>
    ''' <param name="FromRow">Row that will be moved to ToRow's position</param>
    ''' <param name="ToRow">Row that will be moved to FromRow's position</param>
    ''' <returns>Returns value passed in ToRow</returns>
    Public Function SwapRows(ByVal FromRow As Integer, ByVal ToRow As Integer) As Integer
        With Me.Items
            If (FromRow < 0 OrElse FromRow >= .Count OrElse ToRow < 0 OrElse ToRow >= .Count) Then Throw New ArgumentException()
            ' Suppresses repainting between the remove and the insert.
            Me.BeginUpdate()
            Dim objData As Object = .Item(FromRow)
            .RemoveAt(FromRow)
            .Insert(ToRow, objData)
            ' Keeps the moved item selected at its new position.
            Me.SelectedIndex = ToRow
            Me.EndUpdate()
        End With

        ' Raise DataChanged event
        RaiseEvent DataChanged()

        Return ToRow
    End Function


    ''' <summary>
    ''' Returns nearest item to a given point
    ''' </summary>
    ''' <param name="P">Point to check</param>
    ''' <remarks>This specialized version of the inherited IndexFromPoint repeats for all rows,
    ''' returning the first that contains &lt;P.X, P.Y&gt; within the bounding rectangle.  If
    ''' the point is not contained by any rows, -1 is returned.</remarks>
    Public Function IndexFromPointEx(ByVal P As Point) As Integer
        Return IndexFromPointEx(P.X, P.Y)
    End Function
    ''' <summary>
    ''' Returns nearest item to a given point
    ''' </summary>
    ''' <param name="X">X coordinate to check</param>
    ''' <param name="Y">Y coordinate to check</param>
    ''' <remarks>This specialized version of the inherited IndexFromPoint repeats for all rows,
    ''' returning the first that contains &lt;X, Y&gt; within the bounding rectangle.  If
    ''' the point is not contained by any rows, -1 is returned.</remarks>
    Public Function IndexFromPointEx(ByVal X As Integer, ByVal Y As Integer) As Integer
        Dim i As Integer, r As Rectangle

        For i = 0 To Items.Count - 1
            r = GetItemRectangle(i)
            If r.Contains(X, Y) Then Return i
        Next

        Return -1
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' Marked handled up front; Case Else clears it so other keys keep the default list
        ' behaviour.
        e.Handled = True

        Dim k As Keys = e.KeyData
        Select Case k
            ' SwapRows throws at either end of the list or with nothing selected, and the
            ' exception is swallowed, so the key does nothing. e.g. Ctrl+Up on item 0 asks for
            ' row -1.
            Case Keys.Up Or Keys.Control 'MOVE UP WITH CTRL+UP
                Try
                    SwapRows(SelectedIndex, SelectedIndex - 1)
                Catch
                End Try

            Case Keys.Down Or Keys.Control 'MOVE DOWN WITH CTRL+DOWN
                Try
                    SwapRows(SelectedIndex, SelectedIndex + 1)
                Catch
                End Try

            ' If the item is already first, it is still removed, reinserted and DataChanged is
            ' raised.
            Case Keys.Home Or Keys.Control 'MOVE TO TOP OF LIST WITH CTRL+HOME
                Try
                    SwapRows(SelectedIndex, 0)
                Catch
                End Try

            Case Keys.End Or Keys.Control 'MOVE TO BOTTOM OF LIST WITH CTRL+END
                Try
                    SwapRows(SelectedIndex, Items.Count - 1)
                Catch
                End Try

            Case Keys.Insert
                PromptForNewItem()

            Case Keys.F2
                RenameSelected()

            Case Keys.Delete
                DeleteSelected()

            Case Else
                e.Handled = False
        End Select
    End Sub

#End Region


#Region " Functions "
    ''' <summary>
    ''' Adds a new item to the list
    ''' </summary>
    ''' <param name="Value">Item text to add to the list</param>
    Public Sub AddItem(ByVal Value As String, Optional ByVal Position As Integer = -1)
        ' Items.IndexOf compares with Equals, so for strings the duplicate check is
        ' case-sensitive.
        If Items.IndexOf(Value) <> -1 Then Throw New Exception("The item already exists in the list.")

        With Items
            ' -1 means append, and so does Count. Any other value outside 0 to Count makes
            ' Insert throw.
            Position = IIf(Position = -1, .Count, Position)
            .Insert(Position, Value)
        End With
        SelectedIndex = Position

        ' Raise DataChanged event
        RaiseEvent DataChanged()
    End Sub

    ''' <summary>
    ''' Prompts user to enter a new item name
    ''' </summary>
    Public Function PromptForNewItem() As String
        Dim v As String
        Do
            ' After a failed add, the rejected text is offered again as the default.
            v = InputBox("Enter a new item to add to the list:", "Enter New Item", v).Trim
            ' In VB an empty string equals Nothing, so Cancel or a blank entry ends the prompt
            ' and returns Nothing.
            If v = Nothing Then Exit Function

            Try
                ' Inserts just after the selection. With nothing selected, SelectedIndex is
                ' -1, so Position is 0 and the item goes first.
                AddItem(v, SelectedIndex + 1)
                Return v
            Catch ex As Exception
                If MsgBox(ex.Message & vbNewLine & vbNewLine & "Try Again?", _
                    MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Try again?") = MsgBoxResult.No Then
                    Return Nothing
                End If
            End Try
        Loop
    End Function

    ''' <summary>
    ''' Prompts to rename selected item
    ''' </summary>
    ''' <returns>True on successful item rename, False on error or cancelation</returns>
    Public Function RenameSelected() As Boolean
        If SelectedIndex = -1 Then Return False

        Dim v As String = Me.SelectedItem

        Do
            v = InputBox("Rename item:", "Rename Item", v).Trim()
            ' Unchanged text is treated like Cancel and returns False.
            If v.Length = 0 OrElse v = SelectedItem Then Return False ' Operation canceled

            If Items.IndexOf(v) = -1 Then
                Items(SelectedIndex) = v
                RaiseEvent DataChanged()
                Return True
            ElseIf MessageBox.Show("The item '" & v & "' already appears in the list." & _
                vbNewLine & vbNewLine & "Try again?", "Item Already Exists", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.No _
                Then
                Return False
            End If
        Loop
    End Function

    ''' <summary>
    ''' Prompts to remove the selected item from the list
    ''' </summary>
    ''' <returns>True if item was removed, false if operation was canceled or nothing was selected</returns>
    Public Function DeleteSelected() As Boolean
        If SelectedItem Is Nothing Then Return False

        If MessageBox.Show("Are you sure you want to remove '" & SelectedItem & "' from the list?", _
            "Remove item?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
            System.Windows.Forms.DialogResult.No Then Return False

        Dim delIdx As Integer = SelectedIndex
        Items.RemoveAt(delIdx)
        ' Selects the item that moved into the freed slot, or the new last item if the last
        ' one was removed.
        SelectNearestToIndex(delIdx)
        Return True
    End Function

    ''' <summary>
    ''' Sets SelectedIndex to the nearest available list item
    ''' </summary>
    ''' <param name="Index">Desired index</param>
    ''' <remarks>
    ''' Sets SelectedIndex to Index, or if unavailable, to the nearest available
    ''' index below. If no index is available, sets SelectedIndex to -1
    ''' (results in no item selected)
    ''' </remarks>
    Public Sub SelectNearestToIndex(ByVal Index As Integer)
        ' Counts down until the setter accepts an index; out-of-range values throw and are
        ' skipped. Reaching -1 clears the selection once the list is empty. e.g. with 5 items
        ' and Index 5, 5 throws and 4 is selected.
        For i As Integer = Index To -1 Step -1
            Try
                SelectedIndex = i
                Exit For
            Catch
            End Try
        Next
    End Sub

#End Region
End Class
