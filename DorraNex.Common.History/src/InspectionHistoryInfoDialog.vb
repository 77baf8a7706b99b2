' Dialog for one inspection history row that hands display, saving and change tracking to an
' embedded editor. The shared Display method builds it through the private constructor and shows
' it with the BriroZo forms helper. LoadFromData and SaveToData pass the row, plus the edit mode
' when loading, to the editor. Linking the dialog's dirty-state manager to the editor's lets
' ValidateForm notice edits made in the editor.
Imports DorraNex.Common.Forms.BaseForms
Imports DorraNex.Common.Forms
Imports BriroZo
Imports BriroZo.Enums
Imports BriroZo.Utils.UI
Public Class InspectionHistoryInfoDialog
    Inherits ItemEditDialogBase

    ''' <summary>
    ''' Set once in the constructor. It is read when the editor loads and in OnLoad.
    ''' </summary>
    Private _editMode As EditModeEnum

    Public Shared Function Display(ByVal Inspection As InspectionHistoryAccess.InspectionHistoryRow, _
                                    ByVal ButtonMode As DialogButtonMode, ByVal EditMode As EditModeEnum, _
                                    Optional ByVal ParentForm As System.Windows.Forms.Form = Nothing) As System.Windows.Forms.DialogResult

        Dim dialog As New InspectionHistoryInfoDialog(Inspection, ButtonMode, EditMode)

        ' Make sure to call this Display function and not the DialogBase Display function
        Return BriroZo.Utils.UI.Forms.Display(dialog, ParentForm)
    End Function
    ''' <summary>
    ''' Private, so the shared Display method is the only way to create the dialog.
    ''' </summary>
    Private Sub New(ByVal Inspection As InspectionHistoryAccess.InspectionHistoryRow, _
                    ByVal ButtonMode As DialogButtonMode, ByVal EditMode As EditModeEnum)
        MyBase.New(Inspection, ButtonMode)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _editMode = EditMode

        ' This must come after InitializeComponent, which creates the editor being linked.
        Me.DirtyStateManager.Link(MainInspectionHistoryEditor.DirtyStateManager)
    End Sub

    Public Shadows ReadOnly Property ActiveItem() As InspectionHistoryAccess.InspectionHistoryRow
        Get
            Return MyBase.ActiveItem
        End Get
    End Property

    Public ReadOnly Property Inspection() As InspectionHistoryAccess.InspectionHistoryRow
        Get
            Return MyBase.ActiveItem
        End Get
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub LoadFromData()
        Me.MainInspectionHistoryEditor.LoadFrom(Inspection, _editMode)
    End Sub

    Protected Overrides Sub SaveToData()
        Me.MainInspectionHistoryEditor.SaveTo(Inspection)
    End Sub

    Protected Overrides Function ValidateForm() As String
        If Me.DirtyStateManager.IsDirty Then
            ' The name is only checked when something has changed or the dialog is in Add mode. A
            ' name made only of spaces counts as empty.
            If MainInspectionHistoryEditor.tbInspectionName.Text.Trim().Length = 0 Then
                Return "Inspection Name cannot be empty."
            End If
        End If
        Return MyBase.ValidateForm()
    End Function

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Starting as dirty in Add mode means a new entry cannot be accepted with an empty name,
        ' even if the user never touched the editor.
        If _editMode = EditModeEnum.Add Then
            DirtyStateManager.IsDirty = True
        End If
    End Sub

End Class
