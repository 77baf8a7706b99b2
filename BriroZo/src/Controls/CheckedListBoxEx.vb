' Checked list box whose check marks are driven by its own mouse handling. A left-button press
' within the first 20 pixels of a row, or a double-click anywhere on a row, flips that item's
' check state, and the press also selects the row. CheckOnClick and SelectionMode are hidden and
' pinned to False and single selection. Text, CheckedText and ItemStringCollection expose the
' items as newline-separated blocks of trimmed lines. Text and ItemStringCollection replace the
' whole list, while CheckedText only adds checks.
Option Compare Text
Option Explicit On
Option Strict On

Imports BriroZo.Win32.HelperFunctions

Namespace Controls
''' <summary>
''' Uses the ordinary list box designer at design time.
''' </summary>
<System.ComponentModel.Designer("System.Windows.Forms.Design.ListBoxDesigner, System.Design, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> _
Public Class CheckedListBoxEx

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Hidden from the designer and code completion. The setter discards the given value and always
    ''' writes False, so checks change only through WndProc and OnDoubleClick.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Private Overloads Property CheckOnClick() As Boolean
        Get
            Return MyBase.CheckOnClick
        End Get
        Set(ByVal Value As Boolean)
            MyBase.CheckOnClick = False
        End Set
    End Property

    ''' <summary>
    ''' Same pattern: any assignment stores SelectionMode.One, so the single SelectedIndex set in
    ''' WndProc is the whole selection.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Private Overloads Property SelectionMode() As System.Windows.Forms.SelectionMode
        Get
            Return MyBase.SelectionMode
        End Get
        Set(ByVal Value As System.Windows.Forms.SelectionMode)
            MyBase.SelectionMode = System.Windows.Forms.SelectionMode.One
        End Set
    End Property

    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        ' MousePosition is in screen coordinates, so it is converted to client coordinates before
        ' the row is looked up. A point below the last item gives -1, which ToggleItemCheckState
        ' ignores.
        ToggleItemCheckState(Me.IndexFromPoint(Me.PointToClient(MousePosition)))
        MyBase.OnDoubleClick(e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_LBUTTONDOWN As Integer = &H201
        ' Ignores mouse-specific messages and handles item check here.
        Select Case m.Msg
            Case WM_LBUTTONDOWN
                ' For WM_LBUTTONDOWN the LParam carries the press point in client coordinates.
                Dim pt As Point = LParamToPoint(m.LParam)
                Dim itemIndex As Integer = Me.IndexFromPoint(pt) ' Determine the item selected.

                ' Only presses with X from 0 to 20 inclusive toggle the item. A press at X 35 just
                ' selects the row.
                If Not (pt.X < 0 OrElse pt.X > 20) Then
                    ToggleItemCheckState(itemIndex)
                End If

                ' Runs for every press. Over empty space IndexFromPoint yields -1, which clears
                ' the selection.
                MyBase.SelectedIndex = itemIndex

                ' The base WndProc is not called for this message, so the default list box
                ' handling of the press does not run.
                m.Result = IntPtr.Zero

            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property Text() As String
        Get
            Dim item As String
            Dim sb As New System.Text.StringBuilder
            For Each item In Items
                ' Items are joined with NewLine and no trailing separator, so items red and blue
                ' give "red", NewLine, "blue".
                sb.Append(IIf(sb.Length > 0, ControlChars.NewLine, String.Empty).ToString + item.ToString)
            Next
            Return sb.ToString
        End Get
        Set(ByVal Value As String)
            ' Splits on CR and on LF separately, so a CRLF pair leaves an empty piece between
            ' them. The trim and length check drop such pieces and blank lines, so "  red
            ' \r\n\r\nblue" yields exactly red and blue.
            Dim lines() As String = Value.Split(ControlChars.CrLf.ToCharArray)
            Dim item As String

            ' The whole list is replaced, which also drops every existing check state.
            Me.Items.Clear()

            Dim s As String
            For Each s In lines
                item = s
                item = item.Trim
                If item.Length > 0 Then
                    Me.Items.Add(item)
                End If
            Next
        End Set
    End Property

    Private Sub ToggleItemCheckState(ByVal itemIndex As Integer)
        ' Out-of-range indices, including -1 from IndexFromPoint, do nothing.
        If (itemIndex > -1) AndAlso (itemIndex < Me.Items.Count) Then
            Dim newCheckState As CheckState

            ' Unchecked and Checked swap. Indeterminate maps to itself, so a click never changes
            ' such an item.
            Select Case Me.GetItemCheckState(itemIndex)
                Case CheckState.Unchecked
                    newCheckState = CheckState.Checked

                Case CheckState.Checked
                    newCheckState = CheckState.Unchecked

                Case Else
                    newCheckState = CheckState.Indeterminate
            End Select

            Me.SetItemCheckState(itemIndex, newCheckState)
        End If
    End Sub

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property CheckedText() As String
        Get
            Dim item As String
            Dim sb As New System.Text.StringBuilder
            For Each item In CheckedItems
                sb.Append(IIf(sb.Length > 0, ControlChars.NewLine, String.Empty).ToString + item.ToString)
            Next
            Return sb.ToString
        End Get
        Set(ByVal Value As String)
            ' Uses the same splitting as Text, but nothing is cleared or unchecked first, so this
            ' only adds checks.
            Dim lines() As String = Value.Split(ControlChars.CrLf.ToCharArray)
            Dim item As String
            Dim index As Integer
            For Each s As String In lines
                item = s
                item = item.Trim
                If item.Length > 0 Then
                    ' FindStringExact matches the first item whose whole text equals the line,
                    ' ignoring case. A line with no match is added as a new item that is already
                    ' checked.
                    index = Me.FindStringExact(item)
                    If index = -1 Then
                        Me.Items.Add(item, True)
                    Else
                        Me.SetItemChecked(index, True)
                    End If
                End If
            Next
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property ItemStringCollection() As System.Collections.Specialized.StringCollection
        Get
            ' Both directions go through Text, so setting this replaces every item and loses all
            ' check states.
            Return Utils.Text.TextBlockToStringCollection(Me.Text)
        End Get
        Set(ByVal Value As System.Collections.Specialized.StringCollection)
            Me.Text = Utils.Text.StringCollectionToTextBlock(Value)
        End Set
    End Property

End Class
End Namespace
