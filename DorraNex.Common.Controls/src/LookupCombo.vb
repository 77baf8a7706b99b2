' Wraps a combo box and a button in a panel so users can pick or type a value backed by an
' Objects.LookupList. Each time the control gains focus, the combo's items are refilled from the
' attached list. The button opens LookupListEditorDialog for editing the list, then reloads the
' items and applies the text the dialog returns. When focus leaves and AutoAddEnabled is set, the
' typed text is added to the list and saved. Height is locked to the combo box, and the inner
' combo's TextChanged is re-raised as the control's own event.
Partial Public Class LookupCombo
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' When BriroZo.Utils.IsDesignTime() reports true the panel is disabled; otherwise it
        ' starts out matching the control's Enabled value.
        pnlMain.Enabled = IIf(BriroZo.Utils.IsDesignTime(), False, Me.Enabled)
    End Sub

    Const m_AutoAddEnabledDefault As Boolean = True

    Private _ReadOnly As Boolean = False

    Public Shadows Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    ' Forces height to always match the combo box's height
    Protected Overloads Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As System.Windows.Forms.BoundsSpecified)
        ' Any requested height is replaced, so asking for 40 with a combo 21 high gives a control
        ' 21 high.
        height = cbMain.Height
        MyBase.SetBoundsCore(x, y, width, height, specified)
    End Sub

    ' Give user a chance to manipulate panel's enabled property directly
    <ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            ' Disabling the panel blocks input to both the combo and the button while keeping the
            ' control itself enabled.
            pnlMain.Enabled = Not value
        End Set
    End Property

    ' Get/Set combo box text
    <ComponentModel.Browsable(True), _
     ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
     ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            ' Leading and trailing blanks are never exposed, so "  abc " reads back as "abc".
            Return cbMain.Text.Trim
        End Get
        Set(ByVal value As String)
            ' Nothing and all-blank input both clear the combo to an empty string.
            If value Is Nothing OrElse value.Trim.Length = 0 Then
                cbMain.Text = String.Empty
            Else
                cbMain.Text = value.Trim
            End If
        End Set
    End Property

    Private _LookupList As Objects.LookupList
    <ComponentModel.Browsable(False), _
     ComponentModel.DesignerSerializationVisibility( _
        ComponentModel.DesignerSerializationVisibility.Visible), _
     ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always)> _
    Public Property LookupList() As Objects.LookupList
        Get
            Return _LookupList
        End Get
        Set(ByVal value As Objects.LookupList)
            _LookupList = value
            ' The editor button is usable only while a list is attached, and this is re-evaluated
            ' on every assignment.
            Me.cbtnMain.Enabled = ListAttached
        End Set
    End Property

    <ComponentModel.Browsable(False)> _
    Public ReadOnly Property ListAttached() As Boolean
        Get
            Return Not _LookupList Is Nothing
        End Get
    End Property

    Private _AutoAddEnabled As Boolean = True
    <ComponentModel.Browsable(True), _
     ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), _
     ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
     ComponentModel.DefaultValue(True)> _
    Public Property AutoAddEnabled() As Boolean
        Get
            Return _AutoAddEnabled
        End Get
        Set(ByVal value As Boolean)
            _AutoAddEnabled = value
        End Set
    End Property

    Private Sub ReloadList()
        ' With no list attached, the current items are left as they are.
        If _LookupList Is Nothing Then Exit Sub

        With cbMain
            With .Items
                ' Items are rebuilt from scratch so edits made elsewhere to the shared list show
                ' up on the next Enter.
                .Clear()
                Dim lli As String
                For Each lli In _LookupList
                    .Add(lli)
                Next
            End With
        End With
    End Sub

    Public Function AutoAdd() As Boolean
        ' Blank text returns the default False without touching the list.
        If Text.Trim.Length = 0 Then Exit Function

        ' Any exception from Add or Save is caught, and the function then falls through to return
        ' False.
        Try
            With LookupList
                .Add(Text.Trim)
                .Save()
            End With
            Return True
        Catch ex As Exception
        End Try
    End Function

    Private Sub LookupCombo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ReloadList()
    End Sub


    Private Sub cbtnMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtnMain.Click
        If _LookupList Is Nothing Then Exit Sub

        ' The current combo text is passed so the dialog can start from it; a Nothing result
        ' leaves the combo untouched.
        Dim NewSelection As String = LookupListEditorDialog.Display(_LookupList, Me.ParentForm, cbMain.Text)
        If Not NewSelection Is Nothing Then
            ' The list is reloaded before the returned text is applied, so the combo's items
            ' reflect the edited list.
            ReloadList()

            If cbMain.Text <> NewSelection Then
                cbMain.Text = NewSelection
            End If
        End If
    End Sub

    Private Sub cbMain_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbMain.TextChanged
        ' Re-raises the inner combo's event with this control as sender, replacing the shadowed
        ' base event.
        RaiseEvent TextChanged(Me, e)
    End Sub

    Private Sub LookupCombo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Runs whenever focus leaves, so each distinct exit can append and save the current text.
        If _AutoAddEnabled Then AutoAdd()
    End Sub

    Private Sub cbMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMain.Resize
        ' Keeps the button the same height as the combo, matching the height lock in
        ' SetBoundsCore.
        cbtnMain.Height = cbMain.Height
    End Sub

End Class
