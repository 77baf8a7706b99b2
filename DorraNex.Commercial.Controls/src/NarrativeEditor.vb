' A user control for editing one Narrative's summary, type, rich full text, cost per unit and
' units. It either updates an existing Narrative or creates a new one in a NarrativesCollection.
' Setting Narrative or calling AddNew first picks the edit mode, then Revert reloads the fields
' and clears the dirty flag. Any later field edit marks the control dirty, which enables Save and
' Cancel. Save checks the summary and type, writes through the collection's Add or the Narrative's
' own Save, and raises ItemCreated or ItemSaved. When the control validates with unsaved edits,
' the user is asked to save, discard or stay.
Imports DorraNex.Common
Imports DorraNex.Common.Controls
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Enums
Imports DorraNex.Commercial.Objects
Imports BriroZo
Imports BriroZo.Objects
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DorraNex.Common.Events
Imports BriroZo.Enums

Public Class NarrativeEditor

#Region " Fields, Properties, and Events "

#Region "Fields"
    ''' <summary>
    ''' Carries the Narrative that was just created or saved to ItemCreated and ItemSaved handlers.
    ''' </summary>
    Public Class NarrativeEventArgs
        Inherits EventArgs
        Public ReadOnly Narrative As Narrative
        Public Sub New(ByVal Narrative As Narrative)
            Me.Narrative = Narrative
        End Sub
    End Class

    ''' <summary>
    ''' Its IsDirtyChanged event drives the Save and Cancel buttons. Revert disables it while
    ''' filling the fields, then resets IsDirty.
    ''' </summary>
    Private WithEvents _DirtyManager As New BriroZo.Components.DirtyStateManager(Me)
    Private _EditMode As EditModeEnum = EditModeEnum.None
    Private _Narrative As Narrative
    Private _NarrativesCollection As NarrativesCollection
    ''' <summary>
    ''' List position passed to NarrativesCollection.Add when a new item is saved. It is set by
    ''' AddNew and defaults to 0.
    ''' </summary>
    Private m_RequestedAddPosition As Integer = 0
    Protected _LibraryMode As Boolean = False
#End Region

#Region "Properties"

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DirtyManager() As BriroZo.Components.DirtyStateManager
        Get
            DirtyManager = _DirtyManager
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property EditMode() As EditModeEnum
        Get
            EditMode = _EditMode
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Narrative() As Narrative
        Get
            Narrative = _Narrative
        End Get
        Set(ByVal Value As Narrative)
            ' Assigning the same object again exits early, so Revert does not overwrite unsaved
            ' edits in the fields.
            If _Narrative Is Value Then Exit Property
            _Narrative = Value
            ' Nothing disables editing, and any object switches to editing an existing item, even
            ' if the control was in add mode.
            SetEditMode(IIf(_Narrative Is Nothing, EditModeEnum.None, EditModeEnum.EditSingleItem))
            Revert()
        End Set
    End Property

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property LibraryMode() As Boolean
        Get
            LibraryMode = _LibraryMode
        End Get
        Set(ByVal Value As Boolean)
            _LibraryMode = Value
            ' Library mode hides the units and total fields, but cost per unit stays visible.
            lblUnits.Visible = Not _LibraryMode
            tbUnits.Visible = Not _LibraryMode
            lblTotal.Visible = Not _LibraryMode
            tbTotal.Visible = Not _LibraryMode
        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property CostPerUnit() As Single
        Get
            Try
                ' Empty or unparsable text reads as 0, for example "abc" gives 0. Parsing follows
                ' the current culture.
                CostPerUnit = Single.Parse(tbCostPerUnit.Text)
            Catch
                CostPerUnit = 0
            End Try
        End Get
        Set(ByVal Value As Single)
            ' Zero is shown as an empty box, and the getter maps empty back to 0, so the two
            ' round-trip.
            tbCostPerUnit.Text = IIf(Value = 0, String.Empty, Value)
        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Units() As Single
        Get
            Try
                Units = Single.Parse(tbUnits.Text)
            Catch
                Units = 0
            End Try
        End Get
        Set(ByVal Value As Single)
            tbUnits.Text = IIf(Value = 0, String.Empty, Value)
        End Set
    End Property

#End Region

#Region "Events"

    Public Event EditModeChanged(ByVal sender As NarrativeEditor, ByVal e As EditModeEventArgs)
    Public Event EditCancelled(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ItemSaved(ByVal Sender As Object, ByVal e As NarrativeEventArgs)
    Public Event ItemCreated(ByVal Sender As Object, ByVal e As NarrativeEventArgs)
#End Region

#End Region

#Region " Constructors "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        If Utils.IsRunTime() Then
            lcNarrativeType.LookupList = Common.Lookups.NarrativeTypes()
        End If

        ' SetEditMode returns early when the mode is unchanged, and _EditMode already starts as
        ' None.
        SetEditMode(EditModeEnum.None)
    End Sub
#End Region

#Region " Methods "

#Region " Public "

    ''' <summary>
    ''' Restores the fields from the bound Narrative. Only in add mode does it also leave editing
    ''' and raise EditCancelled; when editing an existing item, the mode stays EditSingleItem.
    ''' </summary>
    Public Sub Cancel()
        Revert()
        If EditMode = EditModeEnum.AddNewItem Then
            SetEditMode(EditModeEnum.None)
            RaiseEvent EditCancelled(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Each assignment below fires TextChangedHandler. The dirty flag is therefore cleared at the
    ''' end, so a freshly loaded item never counts as changed.
    ''' </summary>
    Public Sub Revert()
        DirtyManager.Enabled = False
        If _Narrative Is Nothing Then
            tbSummary.Text = String.Empty
            lcNarrativeType.Text = String.Empty
            ertbMain.Text = String.Empty
            CostPerUnit = 0
            Units = 0
        Else
            tbSummary.Text = _Narrative.Summary
            lcNarrativeType.Text = _Narrative.NarrativeType
            ' Full text is stored as RTF, so it goes through Rtf rather than Text.
            ertbMain.Rtf = _Narrative.FullText
            CostPerUnit = _Narrative.CostPerUnit
            Units = _Narrative.Units
        End If
        DirtyManager.Enabled = True
        DirtyManager.IsDirty = False
    End Sub

    Private Sub SetEditMode(ByVal Value As EditModeEnum)
        If _EditMode = Value Then Exit Sub
        _EditMode = Value
        With lblEditMode
            ' The label is red only while adding. Edit mode and None both show the blue "Edit
            ' Narrative" text.
            If _EditMode = EditModeEnum.AddNewItem Then
                .ForeColor = Color.Red
                .Text = "Adding New Narrative"
            Else
                .ForeColor = Color.MediumBlue
                .Text = "Edit Narrative"
            End If
        End With

        Dim blnEnabled As Boolean = _EditMode <> EditModeEnum.None

        tbSummary.Enabled = blnEnabled
        lcNarrativeType.Enabled = blnEnabled
        ertbMain.Enabled = blnEnabled
        tbCostPerUnit.Enabled = blnEnabled
        tbUnits.Enabled = blnEnabled

        ' Save needs an active mode, pending changes and a non-blank summary. After that,
        ' _DirtyManager_DirtyChanged sets both buttons from the dirty flag alone.
        btnSave.Enabled = blnEnabled AndAlso DirtyManager.IsDirty AndAlso (tbSummary.Text.Trim.Length > 0)

        ' While adding, Cancel is enabled even with no changes, so an empty new-item session can
        ' still be abandoned.
        btnCancel.Enabled = blnEnabled AndAlso (DirtyManager.IsDirty Or _EditMode = EditModeEnum.AddNewItem)

        RaiseEvent EditModeChanged(Me, New EditModeEventArgs(_EditMode))
    End Sub
    Public Sub AddNew(ByVal NarrativesCollection As NarrativesCollection, Optional ByVal Position As Integer = 0)
        m_RequestedAddPosition = Position
        ' Cleared through the field rather than the property, which avoids the property's switch
        ' to EditSingleItem.
        _Narrative = Nothing
        _NarrativesCollection = NarrativesCollection
        SetEditMode(EditModeEnum.AddNewItem)
        Revert()
        tbSummary.Focus()
    End Sub

    ''' <summary>
    ''' For example, cost 2.5 and units 4 give "10.00", and 1234.5 times 2 gives "2,469.00". If
    ''' either value is 0 or unparsable, the total is blank.
    ''' </summary>
    Private Sub UpdateTotal()
        Dim theCostPerUnit As Single = CostPerUnit
        Dim theUnits As Single = Units
        If theCostPerUnit = 0 OrElse theUnits = 0 Then
            tbTotal.Text = String.Empty
        Else
            tbTotal.Text = Format(theCostPerUnit * theUnits, "#,0.00")
        End If
    End Sub

    ''' <summary>
    ''' Returns True on success. A blank summary or type shows a message and returns the default
    ''' False. Calling it with no edit mode throws.
    ''' </summary>
    Public Function Save() As Boolean

        If EditMode = EditModeEnum.None Then
            Throw New InvalidOperationException("Invalid EditMode for this operation.")
        End If

        Dim Summary As String = tbSummary.Text.Trim()
        Dim NarrativeType As String = lcNarrativeType.Text
        Dim FullText As String

        If Summary.Length = 0 Then
            MsgBox("Summary cannot be blank", MsgBoxStyle.Information, "Missing Information")
            Exit Function
        End If

        If NarrativeType.Length = 0 Then
            MsgBox("Narrative Type cannot be blank", MsgBoxStyle.Information, "Missing Information")
            Exit Function
        End If

        ' If the rich box has no visible text, for example only spaces, the plain summary is
        ' stored as the full text instead of empty RTF.
        FullText = IIf(ertbMain.Text.Trim.Length <> 0, ertbMain.Rtf, Summary)

        If _Narrative Is Nothing Then

            ' The new object becomes the bound Narrative. Switching to EditSingleItem makes later
            ' saves update it instead of adding another.
            _Narrative = _NarrativesCollection.Add(Summary, NarrativeType, FullText, CostPerUnit, Units, m_RequestedAddPosition)

            SetEditMode(EditModeEnum.EditSingleItem)

            ' Reloads the fields from the created item and clears the dirty flag before listeners
            ' hear of it.
            Revert()
            RaiseEvent ItemCreated(Me, New NarrativeEventArgs(_Narrative))

        Else

            With _Narrative

                ' The five assignments are wrapped in CacheUpdates and followed by one Save(True)
                ' call.
                .CacheUpdates = True
                .Summary = Summary
                .NarrativeType = NarrativeType
                .FullText = FullText
                .CostPerUnit = CostPerUnit
                .Units = Units
                .CacheUpdates = False

                .Save(True)
                DirtyManager.IsDirty = False
                RaiseEvent ItemSaved(Me, New NarrativeEventArgs(_Narrative))

            End With

        End If

        Return True

    End Function

#End Region

#End Region

#Region " Events "
    Private Sub _DirtyManager_DirtyChanged(ByVal sender As Object, ByVal e As BriroZo.Components.DirtyStateManager.IsDirtyChangedEventArgs) Handles _DirtyManager.IsDirtyChanged
        ' Both buttons follow the dirty flag only, regardless of mode or summary.
        btnSave.Enabled = e.IsDirty
        btnCancel.Enabled = e.IsDirty
    End Sub

    ''' <summary>
    ''' Every field edit marks the control dirty, but only cost or units edits recompute the total.
    ''' </summary>
    Private Sub TextChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCostPerUnit.TextChanged, tbUnits.TextChanged, ertbMain.TextChanged, lcNarrativeType.TextChanged, tbSummary.TextChanged
        DirtyManager.IsDirty = True
        If sender Is tbCostPerUnit OrElse sender Is tbUnits Then
            UpdateTotal()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub

    Private Sub ertbMain_BeforeSpellCheck(ByVal sender As Object, ByRef e As System.ComponentModel.CancelEventArgs) Handles ertbMain.BeforeSpellCheck
        ' Cancels the rich box's own check. Instead it checks the summary, then the type combo,
        ' then the text. Choosing Cancel in any dialog skips the remaining checks.
        e.Cancel = True
        If Correction.SpellChecker.CheckSpelling("Checking Summary", tbSummary, Correction.SpellChecker.ShowMessageEnum.WhenSuggested) = DialogResult.Cancel Then _
            Exit Sub
        If Correction.SpellChecker.CheckSpelling("Checking Narrative Type", lcNarrativeType.cbMain, Correction.SpellChecker.ShowMessageEnum.WhenSuggested) = DialogResult.Cancel Then Exit Sub
        Correction.SpellChecker.CheckSpelling("Checking Narrative Text", ertbMain.RichTextBox)
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)
        ' Prompts only if base validation passed and there are unsaved edits. Yes keeps focus if
        ' Save fails, for example on a blank summary. No reverts via Cancel. Cancel keeps focus in
        ' the control.
        If Not e.Cancel AndAlso DirtyManager.IsDirty Then
            Select Case Messages.PromptToSaveChanges
                Case Microsoft.VisualBasic.MsgBoxResult.Yes
                    e.Cancel = Not Save()
                Case Microsoft.VisualBasic.MsgBoxResult.No
                    Cancel()
                Case Microsoft.VisualBasic.MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

#End Region

End Class
