' Shows a fixed set of preset strings as a checked list and reports the user's choice through
' SelectedItems. Depending on NonPresetAction, a selected entry that is not a preset is dropped,
' appended to the list already checked, or kept one per line in a textbox. Each setter that
' changes the presets, the selection or the mode disables DirtyStateManager, rebuilds both
' controls through UpdateItems, then enables it again. The selection is cached in _SelectedItems:
' a check change or a text edit purges it, and the next read rebuilds it.
Option Compare Text
Imports System.Text.RegularExpressions
Public Class PresetList

    Public Enum NonPresetActionEnum
        Ignore
        AddInline
        UseTextbox
        ' Other names the designers use (DorraNex.Residential, DorraNex.Common.History, DorraNex.Common): AddToList adds to the list, the others
        ' keep non-preset entries in the textbox, whose caption they set.
        AddToList = AddInline
        Combine = UseTextbox
        AllowStandard = UseTextbox
    End Enum
    Public Property TextboxCaption() As String
        Get
            Return lblMain.Text
        End Get
        Set(ByVal value As String)
            lblMain.Text = value
        End Set
    End Property

    Private _NonPresetAction As NonPresetActionEnum = NonPresetActionEnum.UseTextbox
    Public Property NonPresetAction() As NonPresetActionEnum
        Get
            Return _NonPresetAction
        End Get
        Set(ByVal value As NonPresetActionEnum)
            _NonPresetAction = value
            ' Only UseTextbox shows the textbox and its caption; Ignore and AddInline hide both.
            Dim ShouldShowTextbox As Boolean = (value = NonPresetActionEnum.UseTextbox)
            tbMain.Visible = ShouldShowTextbox
            lblMain.Visible = ShouldShowTextbox
            DirtyStateManager.Enabled = False
            ' SelectedItems is read before UpdateItems clears the controls, so the current
            ' selection, textbox lines included, is applied again under the new mode.
            UpdateItems(_PresetItems, SelectedItems)
            DirtyStateManager.Enabled = True
        End Set
    End Property

    Private Function ShouldSerializeNonPresetAction() As Boolean
        Return Me.NonPresetAction <> NonPresetActionEnum.UseTextbox
    End Function

    Private Sub ResetNonPresetAction()
        Me.NonPresetAction = NonPresetActionEnum.UseTextbox
    End Sub

    ''' <summary>
    ''' Reset to an empty array rather than Nothing, so ShouldSerializePresetItems can read Length
    ''' without a null check.
    ''' </summary>
    Private _PresetItems(-1) As String
    Public Property PresetItems() As String()
        Get
            Return _PresetItems
        End Get
        Set(ByVal value As String())
            DirtyStateManager.Enabled = False
            If value Is Nothing Then
                ReDim _PresetItems(-1)
            Else
                _PresetItems = value
            End If
            UpdateItems(_PresetItems, SelectedItems)
            DirtyStateManager.Enabled = True
        End Set
    End Property

    Private Function ShouldSerializePresetItems() As Boolean
        Return PresetItems.Length > 0
    End Function

    Private Sub ResetPresetItems()
        PresetItems = Nothing
    End Sub

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property PresetItemText() As String
        Get
            Return String.Join(vbCrLf, Me.PresetItems)
        End Get
        Set(ByVal value As String)
            ' CRLF and lone CR become LF before splitting, so "a" CRLF "b" CR "c" yields a, b and
            ' c; blank lines survive here but UpdateItems skips them.
            Me.PresetItems = Regex.Replace(value, "(\r\n|\r)", vbLf).Split(vbLf)
        End Set
    End Property

    Private _SelectedItems(-1) As String
    Public Property SelectedItems() As String()
        Get
            ' Nothing marks the cache as stale after PurgeCache. The rebuilt array lists checked
            ' items first, then textbox lines, with duplicates dropped, and stays cached until the
            ' next check or text change.
            If _SelectedItems Is Nothing Then
                ReDim _SelectedItems(-1)
                Dim ItemString As String
                For Each ItemString In clbMain.CheckedItems
                    If Array.IndexOf(_SelectedItems, ItemString) = -1 Then
                        ReDim Preserve _SelectedItems(_SelectedItems.Length)
                        _SelectedItems(_SelectedItems.Length - 1) = ItemString
                    End If
                Next
                ' Length is used as a Boolean, so the textbox is read only when it holds
                ' non-whitespace text.
                If tbMain.Text.Trim.Length Then
                    ' Line feeds are removed and the text is split on CR, so "x" CRLF "y" yields x
                    ' and y.
                    For Each ItemString In tbMain.Text.Replace(vbLf, String.Empty).Split(vbCr)
                        If Array.IndexOf(_SelectedItems, ItemString) = -1 Then
                            ReDim Preserve _SelectedItems(_SelectedItems.Length)
                            _SelectedItems(_SelectedItems.Length - 1) = ItemString
                        End If
                    Next
                End If
            End If
            Return _SelectedItems
        End Get
        Set(ByVal value As String())
            DirtyStateManager.Enabled = False
            If value Is Nothing Then
                ReDim _SelectedItems(-1)
            Else
                _SelectedItems = value
            End If
            ' The array is passed in before ClearItems inside UpdateItems sets the field to
            ' Nothing, so the parameter still holds the requested selection.
            UpdateItems(_PresetItems, _SelectedItems)
            DirtyStateManager.Enabled = True
        End Set
    End Property

    Private Function ShouldSerializeSelectedItems() As Boolean
        Return SelectedItems.Length > 0
    End Function

    Private Sub ResetSelectedItems()
        SelectedItems = Nothing
    End Sub

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedItemText() As String
        Get
            Return String.Join(vbCrLf, Me.SelectedItems)
        End Get
        Set(ByVal value As String)
            Me.SelectedItems = Regex.Replace(value, "(\r\n|\r)", vbLf).Split(vbLf)
        End Set
    End Property

    Public Property TextboxHeight() As Integer
        Get
            Return tbMain.Height
        End Get
        Set(ByVal value As Integer)
            tbMain.Height = value
        End Set
    End Property

    Public Sub ClearItems()
        clbMain.Items.Clear()
        tbMain.Clear()
        PurgeCache()
    End Sub

    ''' <summary>
    ''' Presets are added once each, with blank entries skipped. Each non-blank selected item is
    ''' then checked if it is a preset, and otherwise handled by _NonPresetAction.
    ''' </summary>
    Private Sub UpdateItems(ByVal PresetItems() As String, ByVal SelectedItems() As String)
        ClearItems()
        Dim Idx As Int32
        Dim ItemText As String
        For Each ItemText In PresetItems
            If ItemText.Trim.Length > 0 Then
                If clbMain.Items.IndexOf(ItemText) = -1 Then clbMain.Items.Add(ItemText)
            End If
        Next
        If SelectedItems Is Nothing Then Return
        For Each ItemText In SelectedItems
            If ItemText.Trim.Length = 0 Then Continue For
            Idx = clbMain.Items.IndexOf(ItemText)
            If Idx >= 0 Then
                clbMain.SetItemChecked(Idx, True)
                Continue For
            End If
            ' Ignore has no branch, so non-preset selections are dropped in that mode.
            Select Case _NonPresetAction
                Case NonPresetActionEnum.AddInline
                    clbMain.Items.Add(ItemText, True)
                Case NonPresetActionEnum.UseTextbox
                    ' The text is split the same way the SelectedItems getter splits it, so a
                    ' value already present is not appended twice.
                    If Array.IndexOf(tbMain.Text.Replace(vbLf, String.Empty).Split(vbCr), ItemText) = -1 Then
                        ' A CRLF separator is put in front only when the textbox already has text.
                        tbMain.Text += IIf(tbMain.Text.Length, vbCrLf, String.Empty) & ItemText
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Setters reach this with DirtyStateManager disabled, while the ItemCheck and TextChanged
    ''' handlers call it with the manager enabled.
    ''' </summary>
    Protected Sub PurgeCache()
        _SelectedItems = Nothing
        DirtyStateManager.IsDirty = True
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the check state changes, but purging only clears the cache, so the
    ''' next SelectedItems read sees the new state.
    ''' </summary>
    Private Sub clbMain_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbMain.ItemCheck
        PurgeCache()
    End Sub

    Private Sub tbMain_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMain.TextChanged
        PurgeCache()
    End Sub

End Class
