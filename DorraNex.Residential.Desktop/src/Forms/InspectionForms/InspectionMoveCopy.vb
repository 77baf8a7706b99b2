' Runs a modal dialog that moves or copies one inspection hierarchy item (section, category,
' component or narrative) under a new parent one level up. The constructor reads the source
' collection's current row and picks the level, the child collection and which cascading list is
' the destination. InitUI then adapts captions and visible steps to that level and to move or copy
' mode. OnLoad fills the section, category and component lists starting at the source's own
' branch, and each collection's CurrentIDChanged handler reloads the next list down by parent ID.
' CheckForErrors runs on every name or target change and gates the OK button; OK, or a
' double-click on the destination list, calls the table adapter's Move or Copy, and Display
' returns the item ID and level when the dialog ends with OK.
Option Compare Text

Imports System.Text
Imports DorraNex.Common.Enums
Imports DorraNex.Residential.DAL.Enums
Imports DorraNex.Residential.DAL.InspectionAccess
Imports BriroZo.Enums
Imports BriroZo.Utils

Namespace Forms.InspectionForms
    Public Class InspectionMoveCopy
        ''' <summary>
        ''' Builds the dialog around the current row of Items and shows it over ParentForm. Only
        ''' when it ends with OK does it return the item ID and hierarchy level; any other result
        ''' gives Nothing, so callers must check for Nothing before reading the result.
        ''' </summary>
        Public Shared Function Display(ByVal Items As DorraNex.Common.DAL.Collections.IVCollectionBase, ByVal Mode As MoveCopyModeEnum, Optional ByVal ParentForm As System.Windows.Forms.Form = Nothing) As DialogRetType
            Dim Dg As New InspectionMoveCopy(Items, Mode)
            If BriroZo.Utils.UI.Forms.Display(Dg, ParentForm) = System.Windows.Forms.DialogResult.OK Then
                Return New DialogRetType(Dg.ReturnedItemID, Dg.SourceLevel)
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Result pair handed back by Display. ID is the moved item's own ID or, for a copy, the
        ''' value left in ReturnedItemID after the copy call; Level is the source item's level.
        ''' </summary>
        Public Class DialogRetType
            Public ID As Integer
            Public Level As DorraNex.Residential.DAL.Enums.HeirarchyLevelEnum
            Public Sub New(ByVal ID As Integer, ByVal Level As DorraNex.Residential.DAL.Enums.HeirarchyLevelEnum)
                Me.ID = ID
                Me.Level = Level
            End Sub
        End Class

        ''' <summary>
        ''' Cascading lists for the destination pick. Each collection's CurrentIDChanged handler
        ''' below reloads the next one down, and one of them also serves as TargetCollection.
        ''' </summary>
        Public WithEvents cxInspections As New InspectionsCollection
        Public WithEvents cxSections As New InspectionSectionsCollection
        Public WithEvents cxCategories As New InspectionCategoriesCollection
        Public WithEvents cxComponents As New InspectionComponentsCollection

        ''' <summary>
        ''' Points at whichever cascading collection sits one level above the source, so its current
        ''' row is the chosen new parent. Being declared WithEvents, its CurrentIDChanged re-runs
        ''' validation in addition to that collection's own cascade handler.
        ''' </summary>
        Private WithEvents TargetCollection As DorraNex.Common.DAL.Collections.IVCollectionBase

        Private ReadOnly FormKey As String

        ''' <summary>
        ''' ID of the row currently selected in the destination list. Any failure reading it, such
        ''' as no current row, yields 0, which CheckForErrors reports as no target selected.
        ''' </summary>
        Public ReadOnly Property TargetParentID() As Integer
            Get
                Try
                    Return TargetCollection.CurrentRow("ID")
                Catch
                    Return 0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Trimmed so that a name made only of spaces counts as empty in CheckForErrors and is not
        ''' sent to Move or Copy with padding.
        ''' </summary>
        Public ReadOnly Property NewName() As String
            Get
                Return txtItemName.Text.Trim
            End Get
        End Property

        Private ReadOnly SourceItems As DorraNex.Common.DAL.Collections.IVCollectionBase
        ''' <summary>
        ''' Children of the source item that a copy can take along. It is Nothing for narratives,
        ''' which also hides step two.
        ''' </summary>
        Private ReadOnly ChildItems As DorraNex.Common.DAL.Collections.IVCollectionBase
        Public ReadOnly SourceLevel As DorraNex.Residential.DAL.Enums.HeirarchyLevelEnum

        Private ReadOnly Mode As BriroZo.Enums.MoveCopyModeEnum

        Private ReadOnly SourceItem As System.Data.DataRow
        Private ReadOnly SourceItemID As Integer
        ''' <summary>
        ''' The source item's present parent ID; move validation rejects a target equal to it. Each
        ''' of the four row types handled in the constructor overwrites the -1 default.
        ''' </summary>
        Private ReadOnly CurrentTargetID As Integer = -1

        Private ReadOnly SourceType As String
        Private ReadOnly TargetType As String

        Private DisplayColName As String = "Name" 'property of source item that will be value in "caption-value" list (current location)

        Private SourceItemChain As InspectionItemBranchRow 'used to determine current location (name of parents)

        'error messages:
        Private TargetNotSelecctedMessage As String = "You must select a {0} to continue"
        ''' <summary>
        ''' Formatted once in the constructor with the lower-case source type and the target type.
        ''' It is shown when a move target equals the current parent.
        ''' </summary>
        Private TargetNotChangedMessage As String = "You cannot choose the {0} current {1}"
        Private NoNameSpecifiedMessage As String = "The name field can't be blank"

        ''' <summary>
        ''' Set to the source ID after a move, and passed into the adapter's Copy call for a copy.
        ''' Display returns whatever it holds when the dialog closes with OK.
        ''' </summary>
        Private _ReturnedItemID As Integer
        Public ReadOnly Property ReturnedItemID() As Integer
            Get
                Return _ReturnedItemID
            End Get
        End Property


        ''' <summary>
        ''' Private so the dialog is only created through Display. Order matters here: the source
        ''' row, level and TargetCollection must be set before the messages are formatted, before
        ''' the branch is fetched and before InitUI, which reads all of them.
        ''' </summary>
        Private Sub New(ByVal SourceItems As DorraNex.Common.DAL.Collections.IVCollectionBase, ByVal Mode As MoveCopyModeEnum)
            MyBase.New()
            InitializeComponent()

            ' Binds each SmartList to its collection so that loading a collection or moving
            ' through it drives what the list shows.
            slSections.Items = cxSections
            slCategories.Items = cxCategories
            slComponents.Items = cxComponents

            '------------------------------------------------------------------
            '           Get Source Item info:
            '------------------------------------------------------------------
            Me.SourceItems = SourceItems
            ' The current row of the passed collection is the item being moved or copied. Its ID
            ' is read straight away and kept for the adapter calls.
            SourceItem = SourceItems.CurrentRow
            SourceItemID = SourceItem("ID")

            Me.Mode = Mode

            '------------------------------------------------------------------
            '           Get Source/Dest collections:
            '------------------------------------------------------------------
            SourceType = SourceItems.IVTypeName(NameTypeEnum.Singular)

            ' Select Case True picks the first branch whose TypeOf test holds, which classifies
            ' the source by its row type. Each branch sets the level, the child collection one
            ' level down, the present parent ID and the destination collection one level up. For
            ' example, a category row gets components as children and the sections list as target.
            Select Case True
                Case TypeOf SourceItem Is InspectionSectionsRow
                    SourceLevel = HeirarchyLevelEnum.Section
                    ChildItems = New InspectionCategoriesCollection
                    CurrentTargetID = SourceItem("Parent_ID")
                    TargetCollection = cxInspections

                Case TypeOf SourceItem Is InspectionCategoriesRow
                    SourceLevel = HeirarchyLevelEnum.Category
                    ChildItems = New InspectionComponentsCollection
                    CurrentTargetID = SourceItem("Parent_ID")
                    TargetCollection = cxSections

                Case TypeOf SourceItem Is InspectionComponentsRow
                    SourceLevel = HeirarchyLevelEnum.Component
                    ChildItems = New InspectionNarrativesCollection
                    CurrentTargetID = SourceItem("Parent_ID")
                    TargetCollection = cxCategories
                    ' Components list their narrative children, and the child checklist shows
                    ' those narratives by their Summary column.
                    cgChildren.DisplayDataProperty = "Summary"

                Case TypeOf SourceItem Is InspectionNarrativesRow
                    SourceLevel = HeirarchyLevelEnum.Narrative
                    ChildItems = Nothing 'narratives have no children
                    CurrentTargetID = SourceItem("Parent_ID")
                    TargetCollection = cxComponents
                    ' For narratives, the editable text box and its step caption use the Summary
                    ' column instead of Name.
                    DisplayColName = "Summary"
            End Select



            '------------------------------------------------------------------
            '           Set messages/labels:
            '------------------------------------------------------------------
            TargetType = TargetCollection.IVTypeName(NameTypeEnum.Singular)
            ' Both messages are completed once here, so later checks only have to show them.
            TargetNotChangedMessage = String.Format(TargetNotChangedMessage, SourceItems.IVTypeName(NameTypeEnum.Lower), TargetType)
            TargetNotSelecctedMessage = String.Format(TargetNotSelecctedMessage, TargetType)

            '------------------------------------------------------------------
            '           Get SourceItemChain attrib (used to determine "Current location" values)
            '------------------------------------------------------------------
            SourceItemChain = GetItemBranch(SourceLevel, SourceItem("ID"))

            ' Called after SourceItemChain is set, since InitUI binds the current-location grid to
            ' its Pivot.
            InitUI()

            '------------------------------------------------------------------
            'Restore state:
            '------------------------------------------------------------------
            FormKey = "InspectionMoveCopy" & CType(SourceLevel, Integer)
            ' The key combines the form name with the level's integer value, so each level
            ' remembers its own window position. FormClosed saves under the same key.
            BriroZo.Utils.UI.Forms.WindowStateManager.PositionForm(Me, FormKey, PositionTypeEnum.Center, True)
        End Sub

        ''' <summary>
        ''' Data loading waits for OnLoad and is skipped in the designer. Each list up to the level
        ''' above the source is loaded with the sibling set of the branch's ID, so the dialog opens
        ''' at the current location. The child checklist is then checked in parent-filter mode.
        ''' </summary>
        Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
            MyBase.OnLoad(e)
            If Not DesignMode Then
                With SourceItemChain


                    cxInspections.LoadByID(.Inspection_ID, IDTypeEnum.Sibling, True)
                    ' Lists at or below the source's level stay unloaded. These comparisons rely
                    ' on deeper levels having larger enum values.
                    If Me.SourceLevel > HeirarchyLevelEnum.Section Then cxSections.LoadByID(.InspectionSection_ID, IDTypeEnum.Sibling, True)
                    If Me.SourceLevel > HeirarchyLevelEnum.Category Then cxCategories.LoadByID(.InspectionCategory_ID, IDTypeEnum.Sibling, True)
                    If Me.SourceLevel > HeirarchyLevelEnum.Component Then cxComponents.LoadByID(.InspectionComponent_ID, IDTypeEnum.Sibling, True)
                End With
                cgChildren.CheckItems(BriroZo.Enums.CheckModeEnum.ParentFilter)
            End If
        End Sub

        ''' <summary>
        ''' Configures captions, visible steps and the child checklist from SourceLevel and Mode. It
        ''' then fills the name box and the current-location grid and runs the first validation.
        ''' </summary>
        Private Sub InitUI()
            dgvCurrentLoc.AutoGenerateColumns = False

            '------------------------------------------------------------------
            '           Set Visibility of dest layout controls:
            '------------------------------------------------------------------
            slSections.Visible = Me.SourceLevel > HeirarchyLevelEnum.Section
            ' Only lists strictly above the source level are shown, matching what OnLoad loads.
            ' For example, a component source shows the section and category lists but not the
            ' component list.
            slCategories.Visible = Me.SourceLevel > HeirarchyLevelEnum.Category
            slComponents.Visible = Me.SourceLevel > HeirarchyLevelEnum.Component

            '------------------------------------------------------------------
            '           Set layout colcount based on levelm step 3 is visible (i.e., not a section move/copy)
            '           then set "visible" prop of "Step 3 moupbox" to false
            '------------------------------------------------------------------
            DestLayoutPanel.ColumnCount = Me.SourceLevel - 1
            If SourceLevel = HeirarchyLevelEnum.Section Then grpStepThree.Visible = False

            '------------------------------------------------------------------
            '           Set text of Source Location group
            '------------------------------------------------------------------
            With grpCurrentItemLocation
                ' The caption's existing text is used as a format string whose {0} receives the
                ' lower-case source type name.
                .Text = String.Format(.Text, SourceItems.IVTypeName(NameTypeEnum.Lower))
            End With

            '------------------------------------------------------------------
            '           Set mode-dependent item controls
            '           (string refs to move/copy)
            '------------------------------------------------------------------

            Dim TargetStepNumber As Integer

            ' Move mode has no child choice, so step two is hidden and step one stretches over
            ' both columns. The destination step is numbered 2 and its caption gets the 'new '
            ' wording.
            If Mode = MoveCopyModeEnum.Move Then  'Move
                Me.Text = "Move " & SourceType
                'References to "copy" must be removed in move mode:
                With grpStepOne
                    .Text = String.Format("Step 1 - Edit the {0} of the {1} to be moved", DisplayColName.ToLower, SourceType)
                End With
                grpStepTwo.Visible = False
                MainLayoutPanel.SetColumnSpan(grpStepOne, 2)
                With grpStepThree
                    ' The step-three caption is a format string with five slots: step number, an
                    ' optional 'new ' prefix, target type, verb and source type.
                    .Text = String.Format(.Text, 2, "new ", TargetType, "move", SourceType)
                End With
                btnOK.Text = "&Move"
            Else 'Copy 
                ' TargetStepNumber is the step number of the destination group. It is 3 when the child
                ' list is shown as step 2, and 2 for narratives, which have no children.
                TargetStepNumber = 3
                Me.Text = "Copy " & SourceType
                With grpStepOne
                    .Text = String.Format("Step 1 - Enter a new {0} for the copied {1}", DisplayColName.ToLower, SourceType)
                End With
                ' Narratives have no children, so the copy dialog drops step two and the
                ' destination becomes step 2.
                If ChildItems Is Nothing Then 'narratives
                    grpStepTwo.Visible = False
                    MainLayoutPanel.SetColumnSpan(grpStepOne, 2)
                    TargetStepNumber = 2
                Else
                    With grpStepTwo
                        .Text = String.Format(.Text, ChildItems.IVTypeName(NameTypeEnum.Normal))
                    End With
                End If
                With grpStepThree
                    .Text = String.Format(.Text, TargetStepNumber, String.Empty, TargetType, "copy", SourceType)
                End With
                btnOK.Text = "&Copy"
                If ChildItems IsNot Nothing Then 'narratives have no children
                    ' ChildItems is loaded by the source's ID, read from its typed row. For a
                    ' section source this fills the categories the user can uncheck to leave them
                    ' out of the copy.
                    Select Case SourceLevel
                        Case HeirarchyLevelEnum.Section
                            ChildItems.LoadByID(CType(SourceItem, InspectionSectionsRow).ID) 'load all child (category) items into childitems 
                        Case HeirarchyLevelEnum.Category
                            ChildItems.LoadByID(CType(SourceItem, InspectionCategoriesRow).ID) 'load all child (component) items into childitems 
                        Case HeirarchyLevelEnum.Component
                            ChildItems.LoadByID(CType(SourceItem, InspectionComponentsRow).ID) 'load all child (narrative) items into childitems 
                        Case HeirarchyLevelEnum.Narrative
                            ChildItems.LoadByID(CType(SourceItem, InspectionNarrativesRow).ID)
                    End Select

                    'set datasource for children checkedlist:
                    With cgChildren
                        .CreateControl() 'have to manually create control for items to be properly checked when child collection is set below
                        .DataSource = ChildItems
                    End With
                    UI.TableLayoutPanels.MakeRowsEqual(MainLayoutPanel)
                End If
            End If
            ' Prefills the name box with the source's Name or Summary. Setting the text can raise
            ' TextChanged and run CheckForErrors once; the explicit initial call afterwards
            ' overrides that result.
            txtItemName.Text = SourceItem(DisplayColName)
            dgvCurrentLoc.DataSource = SourceItemChain.Pivot
            ' The initial call returns an empty string rather than Nothing. As a result the label
            ' is shown blank and OK starts disabled until the user edits the name or picks a
            ' target.
            CheckForErrors(True)
        End Sub
#Region " Event Handlers "
        ''' <summary>
        ''' Fires for whichever cascading collection is the destination, so picking a new parent
        ''' re-validates at once.
        ''' </summary>
        Private Sub TargetCollection_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TargetCollection.CurrentIDChanged
            CheckForErrors()
        End Sub
        ''' <summary>
        ''' Picking an inspection reloads its sections by parent ID. If that changes the section
        ''' list's current ID, the next handler reloads categories, and so on down the chain.
        ''' </summary>
        Private Sub cxInspections_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxInspections.CurrentIDChanged
            cxSections.LoadByID(cxInspections.CurrentID, IDTypeEnum.ParentID)
        End Sub
        Private Sub cxSections_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxSections.CurrentIDChanged
            cxCategories.LoadByID(cxSections.CurrentID, IDTypeEnum.ParentID)
        End Sub
        Private Sub cxCategories_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxCategories.CurrentIDChanged
            cxComponents.LoadByID(cxCategories.CurrentID, IDTypeEnum.ParentID)
        End Sub
        Private Sub cxComponents_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxComponents.CurrentIDChanged

        End Sub
        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
            DoOperation()
        End Sub

        ''' <summary>
        ''' Shared by the OK button and the destination double-click; Mode decides which adapter
        ''' call runs.
        ''' </summary>
        Private Sub DoOperation()
            If Mode = MoveCopyModeEnum.Move Then
                DoMove()
            Else
                DoCopy()
            End If
        End Sub

        ''' <summary>
        ''' Casts SourceItems to the collection type for the source level and calls its table
        ''' adapter's Move with the source ID, the chosen parent ID and the trimmed name. A move
        ''' keeps the item's identity, so the returned ID is the source ID. Setting DialogResult to
        ''' OK closes the modal dialog; on an exception it stays open.
        ''' </summary>
        Private Sub DoMove()
            Try
                UseWaitCursor = True
                Select Case SourceLevel
                    Case HeirarchyLevelEnum.Section
                        CType(SourceItems, InspectionSectionsCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName, False)
                    Case HeirarchyLevelEnum.Category
                        CType(SourceItems, InspectionCategoriesCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName, False)
                    Case HeirarchyLevelEnum.Component
                        CType(SourceItems, InspectionComponentsCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName, False)
                    Case HeirarchyLevelEnum.Narrative
                        CType(SourceItems, InspectionNarrativesCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName, False)
                    Case Else
                        MsgBox("Not yet supported")
                        Exit Sub
                End Select
                _ReturnedItemID = SourceItemID
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                ' Errors whose message contains 'UNIQUE', in any letter case, are shown as a
                ' duplicate in the target location, with the item word taken from the level. For
                ' example, a category gives 'Can not move Category because it already exists in
                ' the new location'. Other errors go to the generic exception handler.
                If ex.Message.ToUpper.Contains("UNIQUE") Then
                    Dim Item As String = String.Empty
                    Select Case SourceLevel
                        Case HeirarchyLevelEnum.Section
                            Item = "Section"
                        Case HeirarchyLevelEnum.Category
                            Item = "Category"
                        Case HeirarchyLevelEnum.Component
                            Item = "Component"
                        Case HeirarchyLevelEnum.Narrative
                            Item = "Narrative"
                        Case Else
                            Item = "Item"
                    End Select
                    Dim Msg As String = String.Format("Can not move {0} because it already exists in the new location", Item)
                    Dim Title = String.Format("Duplicate {0}", Item)
                    Me.UseWaitCursor = False
                    MsgBox(Msg, MsgBoxStyle.Exclamation, Title)
                Else
                    BriroZo.Exceptions.RaiseGenericException(ex)
                End If
            Finally
                UseWaitCursor = False
            End Try
        End Sub

        ''' <summary>
        ''' Same flow as DoMove but through the adapter's Copy. It also passes the comma-separated
        ''' IDs of unchecked children and _ReturnedItemID, whose value after the call is what
        ''' Display returns. The narrative call takes no child list, and this path sets Cursor
        ''' directly instead of UseWaitCursor.
        ''' </summary>
        Private Sub DoCopy()
            Try
                Cursor = Cursors.WaitCursor
                ' Built before the call, so children the user cleared in step two are passed as a
                ' list such as '4,9'.
                Dim UncheckedKids As String = GetUncheckedChildIDs()
                Select Case SourceLevel
                    Case HeirarchyLevelEnum.Section
                        CType(SourceItems, InspectionSectionsCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, UncheckedKids, Nothing, Nothing)
                    Case HeirarchyLevelEnum.Category
                        CType(SourceItems, InspectionCategoriesCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, UncheckedKids, Nothing, Nothing)
                    Case HeirarchyLevelEnum.Component
                        CType(SourceItems, InspectionComponentsCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, UncheckedKids, Nothing, Nothing)
                    Case HeirarchyLevelEnum.Narrative
                        CType(SourceItems, InspectionNarrativesCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, Nothing, Nothing)
                    Case Else
                        MsgBox("Not yet supported")
                        Exit Sub
                End Select
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                If ex.Message.ToUpper.Contains("UNIQUE") Then
                    Dim Item As String = String.Empty
                    Select Case SourceLevel
                        Case HeirarchyLevelEnum.Section
                            Item = "Section"
                        Case HeirarchyLevelEnum.Category
                            Item = "Category"
                        Case HeirarchyLevelEnum.Component
                            Item = "Component"
                        Case HeirarchyLevelEnum.Narrative
                            Item = "Narrative"
                        Case Else
                            Item = "Item"
                    End Select
                    Dim Msg As String = String.Format("Can not copy {0} because it already exists in the new location", Item)
                    Dim Title = String.Format("Duplicate {0}", Item)
                    Me.UseWaitCursor = False
                    MsgBox(Msg, MsgBoxStyle.Exclamation, Title)
                Else
                    BriroZo.Exceptions.RaiseGenericException(ex)
                End If
            Finally
                Cursor = Cursors.Default
            End Try
        End Sub

        Private Sub txtItemName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemName.TextChanged
            CheckForErrors()
        End Sub
        ''' <summary>
        ''' Validates in a fixed order and returns the first message found, or Nothing when the
        ''' operation may proceed; that result also drives the warning label and the OK button. The
        ''' order is initial call, empty name, no target (TargetParentID of 0), then the
        ''' mode-specific check, so an empty name is reported even when no target is picked.
        ''' </summary>
        Private Function CheckForErrors(Optional ByVal InitialCall As Boolean = False) As String
            Dim Msg As String = Nothing
            Select Case True
                Case InitialCall
                    Msg = String.Empty
                Case NewName.Length = 0
                    Msg = NoNameSpecifiedMessage
                Case TargetParentID = 0
                    Msg = TargetNotSelecctedMessage
                Case Mode = MoveCopyModeEnum.Copy
                    Msg = CheckForCopyErrors(InitialCall)
                Case Else
                    Msg = CheckForMoveErrors(InitialCall)
            End Select
            If Msg Is Nothing Then
                lblCantContinue.Visible = False
                btnOK.Enabled = True
            Else
                With lblCantContinue
                    .Text = Msg
                    .Visible = True
                End With
                btnOK.Enabled = False
            End If
            Return Msg
        End Function
        ''' <summary>
        ''' Returns Nothing on every call, so a copy needs only a name and a target and may go into
        ''' the item's present parent.
        ''' </summary>
        Private Function CheckForCopyErrors(Optional ByVal InitialCall As Boolean = False) As String
            Return Nothing
        End Function
        ''' <summary>
        ''' A move is refused when the chosen parent ID equals the source's present parent. For
        ''' example, a category under section 12 cannot be moved to section 12.
        ''' </summary>
        Private Function CheckForMoveErrors(Optional ByVal InitialCall As Boolean = False) As String
            Select Case True
                Case TargetParentID = CurrentTargetID 'targetid is the same as the source item's curren parent id:
                    Return TargetNotChangedMessage
                Case Else
                    Return Nothing
            End Select
        End Function
#End Region

        ''' <summary>
        ''' Joins the ID column of every unchecked child row with commas and no spaces. For example,
        ''' IDs 4, 9 and 12 give '4,9,12', and with nothing unchecked it returns an empty string.
        ''' </summary>
        Private Function GetUncheckedChildIDs() As String
            Dim Sb As New StringBuilder
            For Each R As DataRow In cgChildren.UncheckedRows
                With Sb
                    If .Length > 0 Then
                        .Append(",")
                    End If
                    .Append(R("ID"))
                End With
            Next
            Return Sb.ToString
        End Function

        ''' <summary>
        ''' Stores the window position under the same level-specific key used when the form was
        ''' positioned.
        ''' </summary>
        Private Sub InspectionMoveCopy_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
            BriroZo.Utils.UI.Forms.WindowStateManager.SavePosition(Me, FormKey)
        End Sub

        ''' <summary>
        ''' Wired to the category and component lists only. The event is always marked handled, but
        ''' the operation runs only when the clicked list's collection is the destination. For
        ''' example, moving a narrative targets components, so a component double-click acts while a
        ''' category double-click does nothing more. Validation runs first, and any failure message
        ''' is shown under the mode name plus ' Failed'.
        ''' </summary>
        Private Sub SmartListItemDoubleClickedHandler(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ItemDoubleClickedEventArgs) Handles slCategories.ItemDoubleClicked, slComponents.ItemDoubleClicked
            e.Handled = True
            If TargetCollection Is CType(sender, DorraNex.Common.Controls.SmartList).Items Then

                Dim ErrMsg As String = CheckForErrors()
                If ErrMsg Is Nothing Then
                    DoOperation()
                Else
                    MsgBox(ErrMsg, MsgBoxStyle.Exclamation, BriroZo.Utils.Enums.GetName(Me.Mode) & " Failed")
                End If
            End If
        End Sub


    End Class
End Namespace
