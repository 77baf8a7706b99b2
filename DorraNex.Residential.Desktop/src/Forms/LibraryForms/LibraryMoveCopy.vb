' Moves or copies one item of a four-level library hierarchy (section, category, component,
' narrative) to a new parent one level up. Display builds the modal form from a collection's
' current row. The constructor works out the source level, which parent collection to pick from
' and which child collection to offer, and OnLoad fills cascading pickers from the item's branch.
' CheckForErrors re-runs on each name edit or target change and enables or disables OK. OK, or a
' double-click on the target list, runs DoMove or DoCopy through the source collection's table
' adapter, and Display returns an ID and level only when the dialog ends with OK.
Option Compare Text

Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.Enums
Imports DorraNex.Residential.DAL.LibraryAccess
Imports BriroZo
Imports Windows = System.Windows
Imports BriroZo.Enums
Imports BriroZo.Persistence
Imports DorraNex.Common.Enums
Imports DorraNex.Common.Controls

Namespace Forms.LibraryForms
Public Class LibraryMoveCopy

    ''' <summary>
    ''' Result handed back by Display. ID is ReturnedItemID and Level is the level of the item that
    ''' was moved or copied.
    ''' </summary>
    Public Class DialogRetType
        Public ID As Integer
        Public Level As HeirarchyLevelEnum
        Public Sub New(ByVal ID As Integer, ByVal Level As HeirarchyLevelEnum)
            Me.ID = ID
            Me.Level = Level
        End Sub
    End Class
    Public ReadOnly SourceLevel As HeirarchyLevelEnum
    ''' <summary>
    ''' After a move this holds the source item's own ID. In copy mode it is only passed into the
    ''' adapter's Copy call, so it keeps whatever value that call leaves in it, or 0 if untouched.
    ''' </summary>
    Private _ReturnedItemID As Integer
    Public ReadOnly Property ReturnedItemID() As Integer
        Get
            Return _ReturnedItemID
        End Get
    End Property
    Private ReadOnly FormKey As String
    ''' <summary>
    ''' Returns Nothing for any dialog result other than OK, so callers must test for Nothing before
    ''' reading ID or Level.
    ''' </summary>
    Public Shared Function Display(ByVal Items As IVCollectionBase, ByVal Mode As MoveCopyModeEnum, Optional ByVal ParentForm As Form = Nothing) As DialogRetType
        Dim f As New LibraryMoveCopy(Items, Mode)
        If BriroZo.Utils.UI.Forms.Display(f, ParentForm) = DialogResult.OK Then
            Return New DialogRetType(f.ReturnedItemID, f.SourceLevel)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Binds each SmartList to its collection before anything loads. The source row is taken from
    ''' the collection's CurrentRow, so that row must be set before Display is called.
    ''' </summary>
    Private Sub New(ByVal SourceItems As IVCollectionBase, ByVal Mode As MoveCopyModeEnum)
        InitializeComponent()
        'ok load up the collections
        slLibraries.Items = cxLibraries
        slSections.Items = cxSections
        slCategories.Items = cxCategories
        slComponents.Items = cxComponents

        Me.SourceItems = SourceItems
        SourceItem = SourceItems.CurrentRow
        SourceItemID = CInt(SourceItem("ID"))
        Me.Mode = Mode
        SourceType = SourceItems.IVTypeName(NameTypeEnum.DisplayName)
        ' The first matching row type wins. The target is always the collection one level above
        ' the source. CurrentTargetID records the existing parent, which the move check compares
        ' against. The source row must be one of these four types, because TargetCollection is
        ' read right after this block.
        Select Case True
            Case TypeOf SourceItem Is LibrarySectionsRow
                SourceLevel = HeirarchyLevelEnum.Section
                ChildItems = New LibraryCategoriesCollection
                CurrentTargetID = CInt(SourceItem("Parent_ID"))
                TargetCollection = cxLibraries
            Case TypeOf SourceItem Is LibraryCategoriesRow
                SourceLevel = HeirarchyLevelEnum.Category
                ChildItems = New LibraryComponentsCollection
                CurrentTargetID = CInt(SourceItem("Parent_ID"))
                TargetCollection = cxSections
            Case TypeOf SourceItem Is LibraryComponentsRow
                SourceLevel = HeirarchyLevelEnum.ComponentLevel
                ChildItems = New LibraryNarrativesCollection
                CurrentTargetID = CInt(SourceItem("Parent_ID"))
                TargetCollection = cxCategories
                ' Component children are narratives, so the child grid shows their Summary column.
                cgChildren.DisplayDataProperty = "Summary"
            Case TypeOf SourceItem Is LibraryNarrativesRow
                SourceLevel = HeirarchyLevelEnum.Narrative
                ChildItems = Nothing
                CurrentTargetID = CInt(SourceItem("Parent_ID"))
                TargetCollection = cxComponents
                ' Narratives are named and edited by Summary rather than Name. This drives the
                ' step-one caption and the text box's starting value.
                DisplayColName = "Summary"
        End Select
        TargetType = TargetCollection.IVTypeName(NameTypeEnum.DisplayName)
        ' The message templates are filled in once here. The not-changed text takes the source
        ' type name and the target display name, and the not-selected text takes the target name.
        TargetNotChangedMessage = String.Format(TargetNotChangedMessage, SourceItems.IVTypeName(NameTypeEnum.TypeName), TargetType)
        TargetNotSelecctedMessage = String.Format(TargetNotSelecctedMessage, TargetType)
        ' The branch row holds the ancestor IDs of the source item. OnLoad uses it to preselect
        ' each picker, and the current-location grid shows its Pivot.
        SourceItemChain = GetItemBranch(SourceLevel, SourceItem("ID"))
        InitUI()
        'Init the window State Manager
        FormKey = "LibraryMoveCopy" & CInt(SourceLevel)
        BriroZo.Utils.UI.Forms.WindowStateManager.PositionForm(Me, FormKey, PositionTypeEnum.NormalCentered, True)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        If Me.DesignMode Then Exit Sub
        'ok - load our collections - we want everything to the current item
        With SourceItemChain
            ' Levels load top-down from the branch IDs. The level guards match InitUI's visibility
            ' rules, so only the pickers above the source level are filled.
            cxLibraries.LoadByID(.Library_ID, IDTypeEnum.Sibling)
            If SourceLevel > HeirarchyLevelEnum.Section Then cxSections.LoadByID(.LibrarySection_ID, IDTypeEnum.Sibling)
            If SourceLevel > HeirarchyLevelEnum.Category Then cxCategories.LoadByID(.LibraryCategory_ID, IDTypeEnum.Sibling)
            If SourceLevel > HeirarchyLevelEnum.ComponentLevel Then cxComponents.LoadByID(.LibraryComponent_ID, IDTypeEnum.Sibling)
        End With
        cgChildren.CheckItems(CheckModeEnum.ParentFilter)
    End Sub

    ''' <summary>
    ''' Builds captions and layout from Mode and SourceLevel. The destination layout gets one column
    ''' fewer than the level's numeric value, so it depends on the enum's ordering.
    ''' </summary>
    Private Sub InitUI()
        dgvCurrentLoc.AutoGenerateColumns = False
        slSections.Visible = SourceLevel > HeirarchyLevelEnum.Section
        slCategories.Visible = SourceLevel > HeirarchyLevelEnum.Category
        slComponents.Visible = SourceLevel > HeirarchyLevelEnum.ComponentLevel
        DestLayoutPanel.ColumnCount = SourceLevel - 1
        Dim TargetStepNumber As Integer
        With grpCurrentItemLocation
            .Text = String.Format(.Text, SourceItems.IVTypeName(NameTypeEnum.TypeName))
        End With
        ' When moving, the child picker is hidden and step one spans both columns. The destination
        ' therefore becomes step 2, and "new " is inserted into the step-three caption template.
        If Mode = MoveCopyModeEnum.Move Then
            Me.Text = "Move " & SourceType
            With grpStepOne
                .Text = String.Format("Step 1 - Edit the {0} of the {1} to be moved", DisplayColName.ToLower, SourceType)
            End With
            grpStepTwo.Visible = False
            MainLayoutPanel.SetColumnSpan(grpStepOne, 2)
            With grpStepThree
                .Text = String.Format(.Text, 2, "new ", TargetType, "move", SourceType)
            End With
            btnOK.Text = "&Move"
        Else
            ' TargetStepNumber is the step number shown for the destination. It is 3 when the child
            ' picker is shown and 2 when it is not.
            TargetStepNumber = 3
            Me.Text = "Copy " & SourceType
            With grpStepOne
                .Text = String.Format("Step 1 - Enter a new {0} for the copied {1}", DisplayColName.ToLower, SourceType)
            End With
            ' Narratives have no child collection, so copying one also hides step two and
            ' renumbers the destination as step 2.
            If ChildItems Is Nothing Then
                grpStepTwo.Visible = False
                MainLayoutPanel.SetColumnSpan(grpStepOne, 2)
                TargetStepNumber = 2
            Else
                With grpStepTwo
                    .Text = String.Format(.Text, ChildItems.IVTypeName(NameTypeEnum.CollectionName))
                End With
            End If
            With grpStepThree
                .Text = String.Format(.Text, TargetStepNumber, String.Empty, TargetType, "copy", SourceType)
            End With
            btnOK.Text = "&Copy"
            ' Loads the source item's children by its ID into the checked grid. Rows the user
            ' unchecks are later passed to Copy as excluded IDs.
            If ChildItems IsNot Nothing Then
                Select Case SourceLevel
                    Case HeirarchyLevelEnum.Section
                        ChildItems.LoadByID(DirectCast(SourceItem, LibrarySectionsRow).ID)
                    Case HeirarchyLevelEnum.Category
                        ChildItems.LoadByID(DirectCast(SourceItem, LibraryCategoriesRow).ID)
                    Case HeirarchyLevelEnum.ComponentLevel
                        ChildItems.LoadByID(DirectCast(SourceItem, LibraryComponentsRow).ID)
                    Case HeirarchyLevelEnum.Narrative
                        ChildItems.LoadByID(DirectCast(SourceItem, LibraryNarrativesRow).ID)
                End Select
                With cgChildren
                    .CreateControl()
                    .DataSource = ChildItems
                End With
                BriroZo.Utils.UI.TableLayoutPanels.MakeRowsEqual(MainLayoutPanel)
            End If
        End If
        txtItemName.Text = SourceItem(DisplayColName)
        dgvCurrentLoc.DataSource = SourceItemChain.Pivot
        ' On the initial call the message is String.Empty rather than Nothing. The label is shown
        ' with no text and OK starts disabled until an edit or a target change re-runs the checks.
        CheckForErrors(True)
    End Sub


    ''' <summary>
    ''' TargetCollection refers to one of the cx collections, so a change there fires both this
    ''' handler and that collection's cascade handler.
    ''' </summary>
    Private Sub TargetCollection_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TargetCollection.CurrentIDChanged
        CheckForErrors()
    End Sub

#Region " Library Property "

    Public WithEvents cxLibraries As New LibrariesCollection

#End Region

#Region " Section Property "

    Public WithEvents cxSections As New LibrarySectionsCollection

#End Region

#Region " Category Property "

    Public WithEvents cxCategories As New LibraryCategoriesCollection

#End Region

#Region " Component Property "

    Public WithEvents cxComponents As New LibraryComponentsCollection

#End Region

#Region " Move/Copy Commands "

    ''' <summary>
    ''' Each parent change reloads the next level down by parent ID, keeping the pickers consistent
    ''' from the top level to the target level.
    ''' </summary>
    Private Sub cxLibraries_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxLibraries.CurrentIDChanged
        cxSections.LoadByID(cxLibraries.CurrentID, IDTypeEnum.ParentID)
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
    Private Sub DoOperation()
        If Mode = MoveCopyModeEnum.Move Then
            DoMove()
        Else
            DoCopy()
        End If
    End Sub
    ''' <summary>
    ''' Calls the Move of the adapter that matches the level, then sets DialogResult, which closes
    ''' the modal dialog. Any exception skips both steps and leaves the dialog open.
    ''' </summary>
    Private Sub DoMove()
        Try
            Me.UseWaitCursor = True
            Select Case SourceLevel
                Case HeirarchyLevelEnum.Section
                    DirectCast(SourceItems, LibrarySectionsCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName)
                Case HeirarchyLevelEnum.Category
                    DirectCast(SourceItems, LibraryCategoriesCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName)
                Case HeirarchyLevelEnum.ComponentLevel
                    DirectCast(SourceItems, LibraryComponentsCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName)
                Case HeirarchyLevelEnum.Narrative
                    DirectCast(SourceItems, LibraryNarrativesCollection).TableAdapter.Move(SourceItemID, TargetParentID, NewName)
                Case Else
                    MsgBox("Not yet supported")
            End Select
            _ReturnedItemID = SourceItemID
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' A duplicate is recognised only by "UNIQUE" appearing in the exception text, in any
            ' case. The user is told and the dialog stays open, so they can rename the item or
            ' pick another target.
            If ex.Message.ToUpper.Contains("UNIQUE") Then
                Dim ItemName As String = String.Empty
                Select Case SourceLevel
                    Case HeirarchyLevelEnum.Section
                        ItemName = "Section"
                    Case HeirarchyLevelEnum.Category
                        ItemName = "Category"
                    Case HeirarchyLevelEnum.ComponentLevel
                        ItemName = "Component"
                    Case HeirarchyLevelEnum.Narrative
                        ItemName = "Narrative"
                    Case Else
                        ItemName = "Item"
                End Select
                Dim ErrorMessage As String = String.Format("Can not move {0} because it already exists in the new location", ItemName)
                Dim Title As String = String.Format("Duplicate {0}", ItemName)
                Me.UseWaitCursor = False
                MsgBox(ErrorMessage, MsgBoxStyle.Exclamation, Title)
            Else
                ' Any other failure is handed to the shared exception routine and the dialog
                ' result is left unset.
                BriroZo.Exceptions.RaiseGenericException(ex)
            End If
        Finally
            Me.UseWaitCursor = False
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors DoMove but calls Copy, passing the unchecked child IDs so those children are left
    ''' out of the copy.
    ''' </summary>
    Private Sub DoCopy()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim ExcludedChildIDs As String = GetUncheckedChildIDs()
            Select Case SourceLevel
                Case HeirarchyLevelEnum.Section
                    DirectCast(SourceItems, LibrarySectionsCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, ExcludedChildIDs, Nothing, Nothing)
                Case HeirarchyLevelEnum.Category
                    DirectCast(SourceItems, LibraryCategoriesCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, ExcludedChildIDs, Nothing, Nothing)
                Case HeirarchyLevelEnum.ComponentLevel
                    DirectCast(SourceItems, LibraryComponentsCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, ExcludedChildIDs, Nothing, Nothing)
                Case HeirarchyLevelEnum.Narrative
                    ' The narrative adapter's Copy takes no excluded-children argument, since
                    ' narratives have no child level.
                    DirectCast(SourceItems, LibraryNarrativesCollection).TableAdapter.Copy(SourceItemID, TargetParentID, _ReturnedItemID, NewName, Nothing, Nothing)
                Case Else
                    MsgBox("Not yet supported")
            End Select
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            If ex.Message.ToUpper.Contains("UNIQUE") Then
                Dim ItemName As String = String.Empty
                Select Case SourceLevel
                    Case HeirarchyLevelEnum.Section
                        ItemName = "Section"
                    Case HeirarchyLevelEnum.Category
                        ItemName = "Category"
                    Case HeirarchyLevelEnum.ComponentLevel
                        ItemName = "Component"
                    Case HeirarchyLevelEnum.Narrative
                        ItemName = "Narrative"
                    Case Else
                        ItemName = "Item"
                End Select
                Dim ErrorMessage As String = String.Format("Can not copy {0} because it already exists in the new location", ItemName)
                Dim Title As String = String.Format("Duplicate {0}", ItemName)
                Me.UseWaitCursor = False
                MsgBox(ErrorMessage, MsgBoxStyle.Exclamation, Title)
            Else
                BriroZo.Exceptions.RaiseGenericException(ex)
            End If

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' SourceItems is the collection whose current row is being moved or copied, and its
    ''' TableAdapter performs the write. ChildItems is Nothing only at narrative level.
    ''' </summary>
    Private ReadOnly SourceItems As IVCollectionBase
    Private ReadOnly ChildItems As IVCollectionBase
    Private ReadOnly Mode As MoveCopyModeEnum
    Private ReadOnly SourceItem As DataRow
    Private ReadOnly SourceItemID As Integer
    ''' <summary>
    ''' The -1 start value is replaced in the constructor for each of the four source row types.
    ''' </summary>
    Private ReadOnly CurrentTargetID As Integer = -1
    Private ReadOnly SourceType As String
    Private ReadOnly TargetType As String
    Private DisplayColName As String = "Name"
    Private SourceItemChain As LibraryItemBranchRow
#End Region

    ''' <summary>
    ''' Returns 0 when the target has no current row or the lookup throws. CheckForErrors treats 0
    ''' as "nothing selected".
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
    ''' Trimmed, so a name made only of spaces counts as blank.
    ''' </summary>
    Public ReadOnly Property NewName() As String
        Get
            Return txtItemName.Text.Trim
        End Get

    End Property

#Region " Target Collection "

    ''' <summary>
    ''' Declared WithEvents so that target changes re-run validation through
    ''' TargetCollection_CurrentIDChanged.
    ''' </summary>
    Private WithEvents TargetCollection As IVCollectionBase
    Private TargetNotSelecctedMessage As String = "You must select a {0} to continue"
    Private TargetNotChangedMessage As String = "You cannot choose the {0} current {1}"
    Private NoNameSpecifiedMessage As String = "The name field can't be blank"

#End Region

    Private Sub txtItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemName.TextChanged
        CheckForErrors()
    End Sub

    ''' <summary>
    ''' Returns Nothing when the operation may proceed, otherwise the message to show. Checks run in
    ''' a fixed order: blank name, then no target, then the mode-specific rule. For example, a name
    ''' of "  " stops at the first check, and OK is disabled with the blank-name text.
    ''' </summary>
    Private Function CheckForErrors(Optional ByVal InitialCall As Boolean = False) As String
        Dim CantContinueMessage As String = Nothing
        Select Case True
            Case InitialCall
                CantContinueMessage = String.Empty
            Case NewName.Length = 0
                CantContinueMessage = NoNameSpecifiedMessage
            Case TargetParentID = 0
                CantContinueMessage = TargetNotSelecctedMessage
            Case Mode = MoveCopyModeEnum.Copy
                CantContinueMessage = CheckForCopyErrors(InitialCall)
            Case Else
                CantContinueMessage = CheckForMoveErrors(InitialCall)
        End Select
        If CantContinueMessage Is Nothing Then
            lblCantContinue.Visible = False
            btnOK.Enabled = True
        Else
            With lblCantContinue
                .Text = CantContinueMessage
                .Visible = True
            End With
            btnOK.Enabled = False
        End If
        Return CantContinueMessage
    End Function


    ''' <summary>
    ''' Copy adds no rule of its own, so copying under the item's current parent passes.
    ''' </summary>
    Private Function CheckForCopyErrors(Optional ByVal InitialCall As Boolean = False) As String
        Return Nothing

    End Function
    ''' <summary>
    ''' A move must change the parent. For example, a component whose Parent_ID is 7 with category 7
    ''' still selected returns the not-changed message.
    ''' </summary>
    Private Function CheckForMoveErrors(Optional ByVal InitialCall As Boolean = False) As String
        Select Case True
            Case TargetParentID = CurrentTargetID
                Return TargetNotChangedMessage
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a comma list of the IDs of the unchecked child rows. For example, unchecked IDs 4, 9
    ''' and 12 give "4,9,12", and nothing unchecked gives an empty string.
    ''' </summary>
    Private Function GetUncheckedChildIDs() As String
        Dim sb As New System.Text.StringBuilder
        For Each r As DataRow In cgChildren.UncheckedRows
            With sb
                If .Length > 0 Then .Append(",")
                .Append(r("ID"))
            End With
        Next
        Return sb.ToString
    End Function

    Private Sub LibraryMoveCopy_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Saves under the same per-level key used when the form was positioned in the constructor.
        BriroZo.Utils.UI.Forms.WindowStateManager.SavePosition(Me, FormKey)
    End Sub

    ''' <summary>
    ''' Only a double-click on the list bound to TargetCollection acts. It reuses CheckForErrors, so
    ''' a blocked operation shows the same message in a box titled with the mode name plus "
    ''' Failed".
    ''' </summary>
    Private Sub SmartListItemDoubleClickedHandler(ByRef sender As System.Object, ByRef e As SmartList.ItemDoubleClickedEventArgs) Handles slLibraries.ItemDoubleClicked, slCategories.ItemDoubleClicked, slComponents.ItemDoubleClicked, slSections.ItemDoubleClicked
        e.Handled = True
        'make sure it's on the target collection
        If TargetCollection IsNot DirectCast(sender, SmartList).Items Then Exit Sub
        'if it's on the targetcollection - make sure it would pass else display proper error message
        Dim FailMsg As String = CheckForErrors()
        If FailMsg IsNot Nothing Then
            MsgBox(FailMsg, MsgBoxStyle.Exclamation, BriroZo.Utils.Enums.GetName(Mode) & " Failed")
            Exit Sub
        End If
        DoOperation()
    End Sub

End Class
End Namespace
