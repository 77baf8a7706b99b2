' Makes a checked list box where a click in the leftmost 21 pixels of a row toggles that row's
' check, and a double-click on a row also toggles it. CheckOnClick and SelectionMode are pinned
' and hidden from the designer. Text and CheckedText give the items and the checked items as
' line-separated text, and ItemStringCollection goes through Text.
Imports BriroZo.Win32API
Imports BriroZo.Win32API.HelperFunctions
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

<Designer("System.Windows.Forms.Design.ListBoxDesigner, System.Design, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> _
Public Class CheckedListBoxEx
    Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Properties "
#Region "Inherited properties: hide from editor"
    <EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Overloads Property CheckOnClick() As Boolean
        Get
            Return MyBase.CheckOnClick
        End Get
        Set(ByVal Value As Boolean)
            ' Any assigned value is ignored, so the base keeps CheckOnClick False; checks change
            ' only through WndProc and OnDoubleClick.
            MyBase.CheckOnClick = False
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Overloads Property SelectionMode() As System.Windows.Forms.SelectionMode
        Get
            Return MyBase.SelectionMode
        End Get
        Set(ByVal Value As System.Windows.Forms.SelectionMode)
            ' Forces single selection whatever is assigned, which matches WndProc setting
            ' SelectedIndex to one item.
            MyBase.SelectionMode = System.Windows.Forms.SelectionMode.One
        End Set
    End Property

    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        ' The event carries no point, so the cursor position is converted to client coordinates;
        ' below the last item this gives -1, which ToggleItemCheckState ignores.
        ToggleItemCheckState(IndexFromPoint(PointToClient(Control.MousePosition)))

        MyBase.OnDoubleClick(e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case Win32.WM_LBUTTONDOWN
                Dim p As Point = LParamToPoint(m.LParam)
                Dim idx As Integer = IndexFromPoint(p)
                ' Only X from 0 to 20 toggles; elsewhere the row is just selected. An index of -1
                ' is not toggled, but it still clears the selection.
                If p.X >= 0 AndAlso p.X <= 20 Then ToggleItemCheckState(idx)
                SelectedIndex = idx
                ' The message is not passed to the base, so its own click handling does not run.
                m.Result = System.IntPtr.Zero

            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    Private Sub ToggleItemCheckState(ByVal itemIndex As Integer)
        If itemIndex > -1 AndAlso itemIndex < Items.Count Then
            Dim s As CheckState
            ' Checked and Unchecked swap, and Indeterminate stays as it is.
            Select Case GetItemCheckState(itemIndex)
                Case CheckState.Unchecked
                    s = CheckState.Checked
                Case CheckState.Checked
                    s = CheckState.Unchecked
                Case Else
                    s = CheckState.Indeterminate
            End Select

            SetItemCheckState(itemIndex, s)
        End If
    End Sub

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), EditorBrowsable(EditorBrowsableState.Always)> _
    Overrides Property Text() As String
        Get
            Dim s As New System.Text.StringBuilder
            Dim i As String
            For Each i In Items
                s.Append(IIf(s.Length > 0, vbNewLine, String.Empty).ToString & i.ToString)
            Next

            Return s.ToString
        End Get
        Set(ByVal Value As String)
            ' The split uses CR and LF as separate characters, so "a" & CRLF & "b" gives "a", "",
            ' "b"; the empty piece and any blank lines are dropped by the Length test.
            Dim a() As String = Value.Split(vbNewLine.ToCharArray)

            Items.Clear()
            Dim v As String
            For Each v In a
                v = v.Trim
                If v.Length > 0 Then Items.Add(v)
            Next
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property CheckedText() As String
        Get
            Dim s As New System.Text.StringBuilder
            Dim i As String
            For Each i In CheckedItems
                s.Append(IIf(s.Length > 0, vbNewLine, String.Empty).ToString & i.ToString)
            Next

            Return s.ToString
        End Get
        Set(ByVal Value As String)
            ' Existing checks are kept. An exact match is checked, and a line with no match is
            ' appended as a new checked item.
            Dim a() As String = Value.Split(vbNewLine.ToCharArray)

            Dim idx As Integer
            Dim v As String
            For Each v In a
                v = v.Trim
                If v.Length > 0 Then
                    idx = FindStringExact(v)
                    If idx = -1 Then
                        Items.Add(v, True)
                    Else
                        SetItemChecked(idx, True)
                    End If
                End If
            Next
        End Set
    End Property
    <EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property ItemStringCollection() As Specialized.StringCollection
        Get
            Return TextBlockToStringCollection(Text)
        End Get
        Set(ByVal Value As Specialized.StringCollection)
            Text = StringCollectionToTextBlock(Value)
        End Set
    End Property
#End Region
#End Region

End Class
