' Edits one inspection row in a dialog by delegating all loading and saving to an embedded
' inspection editor control. Display builds the dialog around the row and button mode and shows it
' over the given parent form.
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Common.Forms.BaseForms

Namespace Forms.InspectionForms
    Public Class InspectionInfoDialog
        Inherits ItemEditDialogBase

#Region "Shared Display Method"

        Public Shared Function Display(ByVal Inspection As InspectionsRow, ByVal ButtonMode As DialogButtonMode, ByVal ParentForm As Form) As DialogResult
            Return BriroZo.Utils.UI.Forms.Display(New InspectionInfoDialog(Inspection, ButtonMode), ParentForm)
        End Function

#End Region

#Region "Constructor"

        Private Sub New(ByVal Inspection As InspectionsRow, ByVal ButtonMode As DialogButtonMode)
            MyBase.New(Inspection, ButtonMode)
            InitializeComponent()
            ' Must run after InitializeComponent, because the editor control is only created
            ' there.
            LoadFromData()
            ' Chains the editor's dirty-state tracking into the dialog's own tracker, so edits
            ' made in the editor count as changes to the dialog.
            DirtyStateManager.Link(Me.MainInspectionInfoEditor.DirtyStateManager)
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Shadows the base property to return the same item cast to InspectionsRow, matching
        ''' Inspection.
        ''' </summary>
        Public Shadows ReadOnly Property ActiveItem() As InspectionsRow
            Get
                Return CType(MyBase.ActiveItem, InspectionsRow)
            End Get
        End Property

        Public ReadOnly Property Inspection() As InspectionsRow
            Get
                Return CType(MyBase.ActiveItem, InspectionsRow)
            End Get
        End Property

#End Region

#Region "Overrides"

        Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
            MyBase.OnLoad(e)
            ' Runs after the base load, so OK is enabled whatever the base class set.
            btnOK.Enabled = True
        End Sub

        Protected Overrides Sub LoadFromData()
            Me.MainInspectionInfoEditor.LoadFrom(Me.Inspection)
        End Sub

        Protected Overrides Sub SaveToData()
            Me.MainInspectionInfoEditor.SaveTo(Me.Inspection)
        End Sub

#End Region

    End Class
End Namespace
