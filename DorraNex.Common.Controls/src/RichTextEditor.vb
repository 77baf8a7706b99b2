' Wraps a rich text box (ertbMain) in a group box with Save, Cancel, Preview and Print buttons,
' and turns their clicks into BeforeSave, AfterSave, Cancelled and RequestAction events for the
' host. The control keeps no store of its own. Saving means raising BeforeSave and, unless a
' handler cancels it, recording the current RTF as the original contents and clearing the box's
' dirty flag. The box's dirty state manager enables Save and Cancel, and Cancel puts the recorded
' original back. Leaving the control with unsaved edits prompts to save, discard or stay, and
' preview or print are only requested once edits are saved.
Imports BriroZo.Controls
Imports BriroZo.Objects

<System.ComponentModel.DefaultEvent("BeforeSave")> Public Class RichTextEditor

#Region "Events"

    Public Class ActionEventArgs
        Inherits System.EventArgs

        Public ReadOnly Action As ActionEnum

        Public Sub New(ByVal Action As ActionEnum)
            Me.Action = Action
        End Sub

    End Class

    Public Enum ActionEnum As Integer
        Preview
        Print
        Export
    End Enum

    ''' <summary>
    ''' Raised with the chosen action only after any unsaved edits have been saved, so the host
    ''' always receives saved contents.
    ''' </summary>
    Public Event RequestAction(ByRef sender As Object, ByRef e As ActionEventArgs)

    Public Event Cancelled(ByRef Sender As Object, ByRef e As System.EventArgs)
    Public Event BeforeSave(ByRef Sender As Object, ByRef e As System.ComponentModel.CancelEventArgs)
    Public Event AfterSave(ByRef Sender As Object, ByRef e As System.EventArgs)

#End Region

#Region "Event Wrappers"
    ''' <summary>
    ''' A BeforeSave handler sets e.Cancel to True to veto the save; Save and the Validating handler
    ''' read that flag back after this call returns.
    ''' </summary>
    Public Sub OnBeforeSave(ByRef e As System.ComponentModel.CancelEventArgs)
        RaiseEvent BeforeSave(Me, e)
    End Sub
    Protected Sub OnAfterSave(ByRef e As System.EventArgs)
        RaiseEvent AfterSave(Me, e)
    End Sub
    ''' <summary>
    ''' The box is reverted to the last saved contents before Cancelled is raised, so handlers
    ''' already see the restored text.
    ''' </summary>
    Public Sub OnCancelled(ByVal e As System.EventArgs)
        ertbMain.Rtf = _OriginalContents
        RaiseEvent Cancelled(Me, e)
    End Sub
    Public Sub OnRequestAction(ByVal e As ActionEventArgs)
        RaiseEvent RequestAction(Me, e)
    End Sub
#End Region


    Private WithEvents _DirtyManager As BriroZo.Components.DirtyStateManager


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The manager is kept in a WithEvents field so its IsDirtyChanged event can be handled
        ' below, keeping Save and Cancel enabled only while there are unsaved edits.
        Me._DirtyManager = Me.ertbMain.DirtyManager

    End Sub

    Private Sub DirtyManager_DirtyChanged(ByVal sender As Object, ByVal e As BriroZo.Components.DirtyStateManager.IsDirtyChangedEventArgs) Handles _DirtyManager.IsDirtyChanged
        Me.btnSave.Enabled = e.IsDirty
        Me.btnCancel.Enabled = e.IsDirty
    End Sub

#Region "Procedures"

    ''' <summary>
    ''' Select Case True runs the first branch whose Sender Is test holds, so each of the four
    ''' buttons maps to exactly one action.
    ''' </summary>
    Public Sub ButtonHandler(ByVal Sender As Object, ByVal e As EventArgs) Handles btnSave.Click, btnCancel.Click, btnPrint.Click, btnPreview.Click
        Select Case True
            Case Sender Is btnSave
                Save()
            Case Sender Is btnCancel
                Me.OnCancelled(System.EventArgs.Empty)
            Case Sender Is btnPreview
                Me.RequestPreviewPrint(ActionEnum.Preview)
            Case Sender Is btnPrint
                Me.RequestPreviewPrint(ActionEnum.Print)
        End Select
    End Sub
#End Region

#Region "Validating/Validated"

    ''' <summary>
    ''' Runs when focus leaves a dirty control. Yes repeats Save's steps, No discards edits through
    ''' OnCancelled, and Cancel sets e.Cancel so focus stays here.
    ''' </summary>
    Private Sub RichTextEditor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

        If DirtyManager.IsDirty Then
            Select Case Messages.PromptToSaveChanges
                Case MsgBoxResult.Yes
                    Dim BeforeSaveCancelEventArgs As New System.ComponentModel.CancelEventArgs
                    Me.OnBeforeSave(BeforeSaveCancelEventArgs)
                    If Not BeforeSaveCancelEventArgs.Cancel Then
                        Me._OriginalContents = Me.ertbMain.Rtf
                        Me.ertbMain.DirtyManager.IsDirty = False
                        Me.OnAfterSave(System.EventArgs.Empty)
                    End If
                Case MsgBoxResult.No
                    Me.OnCancelled(System.EventArgs.Empty)
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If

    End Sub

#End Region


    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Browsable(True)> _
    Public Overrides Property Text() As String
        Get
            Return Me.grpMain.Text
        End Get
        Set(ByVal Value As String)
            Me.grpMain.Text = Value
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property Contents() As String
        Get
            Return Me.ertbMain.Rtf
        End Get
        Set(ByVal Value As String)
            ' If setting Rtf throws for any reason, such as Value not being RTF, Value is loaded
            ' as plain text instead.
            Try
                Me.ertbMain.Rtf = Value
            Catch
                Me.ertbMain.Text = Value
            End Try

            ' The original is read back from Rtf rather than taken from Value, so after the
            ' plain-text fallback it still holds the box's own RTF form, which Cancel later
            ' restores.
            Me._OriginalContents = Me.ertbMain.Rtf
        End Set
    End Property

    Private _OriginalContents As String
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OriginalContents() As String
        Get
            Return Me._OriginalContents
        End Get
    End Property

    Private _AllowPreviewPrint As Boolean = False
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AllowPreviewPrint() As Boolean
        Get
            Return Me._AllowPreviewPrint
        End Get
        Set(ByVal Value As Boolean)
            Me._AllowPreviewPrint = Value
            ' Preview and Print are always shown or hidden together.
            Me.btnPreview.Visible = Me._AllowPreviewPrint
            Me.btnPrint.Visible = Me._AllowPreviewPrint
        End Set
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DirtyManager() As BriroZo.Components.DirtyStateManager
        Get
            Return Me.ertbMain.DirtyManager
        End Get
    End Property


#Region "Methods"

    Public Sub RequestPreviewPrint(ByVal Mode As ActionEnum)
        If DirtyManager.IsDirty Then
            ' Mode.ToString fills {1}, so Print gives "Before you can Print, you must save your
            ' changes." followed by a line break and the question.
            Dim sMessage As String = String.Format("Before you can {1}, you must save your changes.{0}Would you like to save your changes now?", vbCrLf, Mode.ToString)

            Dim iResponse As MsgBoxResult

            iResponse = MsgBox(sMessage, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Changes?")
            If iResponse = MsgBoxResult.No Then Exit Sub
            Me.Save()
            ' If the box is still dirty here, a BeforeSave handler cancelled the save, so the
            ' action is dropped rather than requested on unsaved text.
            If DirtyManager.IsDirty Then Exit Sub
        End If

        Me.OnRequestAction(New RichTextEditor.ActionEventArgs(Mode))
    End Sub

    Public Sub Save()
        ' BeforeSave comes first so the host can persist or veto. Only when it is not cancelled is
        ' the original updated, the dirty flag cleared and AfterSave raised.
        Dim BeforeSaveCancelEventArgs As New System.ComponentModel.CancelEventArgs
        Me.OnBeforeSave(BeforeSaveCancelEventArgs)
        If BeforeSaveCancelEventArgs.Cancel Then Exit Sub

        Me._OriginalContents = Me.ertbMain.Rtf
        Me.ertbMain.DirtyManager.IsDirty = False
        Me.OnAfterSave(System.EventArgs.Empty)
    End Sub

#End Region

End Class
