' Runs the library editor panel, which edits a hierarchy of sections, categories, components,
' narratives and narrative pictures, plus the library's forms, contracts and letters. Setting
' CurrentLibrary loads the sections and the three document lists, and each CurrentIDChanged
' handler reloads the level below from the parent's current ID. A DirtyStateManager, linked to the
' in-place narrative editor, tracks unsaved narrative edits and shows Save and Cancel only while
' they exist. Option Compare Text makes the VB string comparisons here case-insensitive, including
' the Select Case matching of tool names such as "toolNew", but not String.Equals or ArrayList
' lookups.
Option Compare Text

Imports DorraNex.Residential.DAL.LibraryAccess
Imports DorraNex.Residential.DAL.LibraryAccessTableAdapters
Imports DorraNex.Common.DAL
Imports DorraNex.Residential.DAL

Namespace MDIPanels
Partial Public Class LibraryEditor

#Region " Class Declarations "

    ''' <summary>
    ''' Declared WithEvents so the CurrentIDChanged handlers below can chain the loads; each
    ''' collection is filled by its parent's ID, and the sections take the library ID.
    ''' </summary>
    Private WithEvents cxSections As New LibrarySectionsCollection
    Private WithEvents cxCategories As New LibraryCategoriesCollection
    Private WithEvents cxComponents As New LibraryComponentsCollection
    Private WithEvents cxNarratives As New LibraryNarrativesCollection
    Private WithEvents cxThumbnails As New LibraryNarrativePictureThumbnailsCollection
    ''' <summary>
    ''' The three document collections share one type and differ only by the document type given
    ''' here; all of them are reloaded with the library ID in the CurrentLibrary setter.
    ''' </summary>
    Private WithEvents cxForms As New LibraryDocumentsCollection(Common.Enums.DocumentType.Form)
    Private WithEvents cxContracts As New LibraryDocumentsCollection(Common.Enums.DocumentType.Contract)
    Private WithEvents cxLetters As New LibraryDocumentsCollection(Common.Enums.DocumentType.SendLetter)

#End Region

#Region " Constructor "

    Public Sub New()
        Me.InitializeComponent()

        'Bind the collections to the listboxes
        Me.slSections.Items = cxSections
        Me.slCategories.Items = cxCategories
        Me.slComponents.Items = cxComponents
        Me.slNarratives.Items = cxNarratives
        Me.slThumbnails.Items = cxThumbnails
        Me.dcmForms.Items = cxForms
        Me.dcmContracts.Items = cxContracts
        Me.dcmLetters.Items = cxLetters

        ' The setter also sets the narrative list's row span to 1; it writes the program option
        ' only when Loaded is true.
        Me.NarrativeEditorVisible = True

        ' Data access is skipped when the designer builds the control; at run time, assigning the
        ' library runs the setter, which loads sections and documents. OnLoad assigns it again
        ' after linking the dirty state.
        If BriroZo.Utils.Development.IsRunTime Then Me.CurrentLibrary = MainLibrariesCollection.LastAccessedLibrary
    End Sub

#End Region

#Region " Control Events "

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        If BriroZo.Utils.Development.IsRunTime Then
            ' The narrative editor's dirty state is linked into this panel's manager, and the flag
            ' is then cleared so the panel starts with Save and Cancel hidden.
            Me.DirtyStateManager.Link(Me.MainNarrativeEditor.DirtyStateManager)
            Me.DirtyStateManager.IsDirty = False

            ' Reassigning runs the setter again now that the managers are linked, reloading the
            ' hierarchy and refreshing the banner and notes.
            Me.CurrentLibrary = MainLibrariesCollection.LastAccessedLibrary
            Me.NarrativeEditorVisible = Globals.ProgramOptions.LibraryEditor.NarrativeEditorVisible
        End If
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        ' Touch runs before the base Enter handling.
        Me.Touch()
        MyBase.OnEnter(e)
    End Sub

    Public Overrides Sub ClosePanel()
        ' With no current library, neither the notes nor the last accessed library are touched.
        If Me.CurrentLibrary IsNot Nothing Then
            ' A deleted or detached row can't take new notes, so the collection's current row
            ' becomes the last accessed library instead of the dead one.
            If Me.CurrentLibrary.RowState <> DataRowState.Deleted AndAlso _
                     Me.CurrentLibrary.RowState <> DataRowState.Detached Then
                'Save Notes.
                Me.SaveLibraryNotes()
                MainLibrariesCollection.LastAccessedLibrary = Me.CurrentLibrary
            Else
                MainLibrariesCollection.LastAccessedLibrary = MainLibrariesCollection.CurrentRow
            End If
        End If

        MyBase.ClosePanel()
    End Sub

    ''' <summary>
    ''' One handler serves the toolbar and menu items; Select Case True compares sender by
    ''' reference, the first match wins, and a sender not listed does nothing.
    ''' </summary>
    Private Sub MenuHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        toolCloseLibraryEditor.Click, toolExitApp.Click, _
        toolSelectLibrary.Click, toolCreateLibrary.Click, _
        toolRenameLibrary.Click, toolDeleteLibrary.Click, _
        toolBackupLibrary.Click, toolRestoreLibrary.Click, toolImportR3Library.Click, toolImportR4Library.Click, _
        toolBookmark.Click, toolJumpToBookmark.Click, _
        mnuTechSupport.Click, _
        mnuCompanyInfo.Click, _
        mnuGoToMeeting.Click, _
        mnuEmailTechSupport.Click, _
        toolAbout.Click

        Select Case True
            Case sender Is toolCloseLibraryEditor
                Me.ClosePanel()
            Case sender Is toolExitApp
                Application.Exit()

            Case sender Is mnuCompanyInfo
                Common.Globals.EditCompanyInfo(Common.Security.InspectorCount)

            Case sender Is toolSelectLibrary
                Me.SelectLibrary()
            Case sender Is toolCreateLibrary
                Me.CreateLibrary()
            Case sender Is toolRenameLibrary
                Me.RenameLibrary()
            Case sender Is toolDeleteLibrary
                Me.DeleteLibrary()
            Case sender Is toolBackupLibrary
                Me.BackupLibrary()
            Case sender Is toolRestoreLibrary
                Me.RestoreLibrary()
            Case sender Is toolImportR3Library
                Me.ImportR3Library()
            Case sender Is toolImportR4Library
                Me.ImportR4Library()

            Case sender Is toolBookmark
                Me.BookmarkItem()
            Case sender Is toolJumpToBookmark
                Me.JumpToLastBookmark()

            Case sender Is mnuTechSupport
                AppCommands.ShowTechSupportUpload()
            Case sender Is mnuGoToMeeting
                Common.Forms.GoToMeetingDialog.Prompt(Me.ParentForm)
            Case sender Is mnuEmailTechSupport
                Common.Globals.EmailTechSupport()
            Case sender Is toolAbout
                AppCommands.ShowAbout()
        End Select
    End Sub

#End Region

#Region " Data Handlers "

    ''' <summary>
    ''' Choosing a section reloads its categories; if that changes the categories' current ID, the
    ''' next handler continues the chain down to components, narratives and thumbnails.
    ''' </summary>
    Private Sub cxSections_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxSections.CurrentIDChanged
        Me.cxCategories.LoadByID(Me.cxSections.CurrentID)
    End Sub

    Private Sub cxCategories_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxCategories.CurrentIDChanged
        Me.cxComponents.LoadByID(Me.cxCategories.CurrentID)
    End Sub

    Private Sub cxComponents_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxComponents.CurrentIDChanged
        Me.cxNarratives.LoadByID(Me.cxComponents.CurrentID)
    End Sub

    Private Sub cxNarratives_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxNarratives.CurrentIDChanged

        ' Tracking is off while the editor is filled from the newly selected row, so loading
        ' another narrative doesn't count as a user edit and doesn't show Save and Cancel.
        Me.DirtyStateManager.Enabled = False

        ' CurrentID is nullable: with no narrative selected, Nothing is passed on to the thumbnail
        ' load.
        Dim NarrativeID As Integer? = cxNarratives.CurrentID
        Me.cxThumbnails.LoadByID(NarrativeID)
        Me.MainNarrativeEditor.ReadFrom(Me.cxNarratives.CurrentRow)

        Me.DirtyStateManager.Enabled = True
    End Sub

    ''' <summary>
    ''' Wired only to the sections list; sections use the dialog with notes. Handled is set first so
    ''' every recognised tool marks the click handled, and Case Else clears it so the SmartList
    ''' keeps its own behaviour for other tools.
    ''' </summary>
    Private Sub ItemsWithNarratives_ToolClicked(ByRef sender As Object, ByRef e As Common.Controls.SmartList.ToolClickedEventArgs) Handles slSections.ToolClicked
        e.Handled = True
        Select Case e.Tool.Name
            Case "toolNew"
                Common.Forms.ItemWithNotesDialog.Display(e.SmartList.Items, BriroZo.Enums.EditModeEnum.AddMode, Me.ParentForm)
            Case "toolEdit"
                Common.Forms.ItemWithNotesDialog.Display(e.SmartList.Items, BriroZo.Enums.EditModeEnum.EditMode, Me.ParentForm)
            Case "toolDelete"
                Common.Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Name", Me.ParentForm)

            Case "toolMove"
                Me.MoveCopyItem(e.SmartList.Items, BriroZo.Enums.MoveCopyModeEnum.Move)
            Case "toolCopy"
                Me.MoveCopyItem(e.SmartList.Items, BriroZo.Enums.MoveCopyModeEnum.Copy)

            Case Else
                e.Handled = False
        End Select
    End Sub

    ''' <summary>
    ''' Categories and components only have a name, so they use the simple add and edit prompts on
    ''' the "Name" column.
    ''' </summary>
    Private Sub SimpleItems_ToolClicked(ByRef sender As Object, ByRef e As Common.Controls.SmartList.ToolClickedEventArgs) Handles slCategories.ToolClicked, _
        slComponents.ToolClicked
        e.Handled = True
        Select Case e.Tool.Name
            Case "toolNew"
                Common.Globals.SimpleAdd(e.SmartList.Items, "Name")
            Case "toolEdit"
                Common.Globals.SimpleEdit(e.SmartList.Items, "Name")
            Case "toolDelete"
                Common.Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Name", Me.ParentForm)

            Case "toolMove"
                Me.MoveCopyItem(e.SmartList.Items, BriroZo.Enums.MoveCopyModeEnum.Move)
            Case "toolCopy"
                Me.MoveCopyItem(e.SmartList.Items, BriroZo.Enums.MoveCopyModeEnum.Copy)

            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub NarrativesSmartList_ToolClicked(ByRef sender As Object, ByRef e As Common.Controls.SmartList.ToolClickedEventArgs) Handles slNarratives.ToolClicked
        e.Handled = True
        Select Case e.Tool.Name
            Case "toolNew"
                ' The collection creates the new row and the popup edits it; PopupNarrativeEditor
                ' saves on OK and discards it otherwise.
                Me.PopupNarrativeEditor(e.SmartList.Items.CreateNewRow)
            Case "toolEdit"
                Me.PopupNarrativeEditor(e.SmartList.Items.CurrentRow)
            Case "toolDelete"
                Common.Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Summary", Me.ParentForm)
            Case "toolShowInPlaceEditor"
                ' Toggling goes through the property, so the list's row span and the stored
                ' program option follow.
                Me.NarrativeEditorVisible = Not Me.NarrativeEditorVisible
            Case "toolMove"
                Me.MoveCopyItem(e.SmartList.Items, BriroZo.Enums.MoveCopyModeEnum.Move)
            Case "toolCopy"
                Me.MoveCopyItem(e.SmartList.Items, BriroZo.Enums.MoveCopyModeEnum.Copy)

            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub slThumbnails_ToolClicked(ByRef sender As Object, ByRef e As Common.Controls.SmartList.ToolClickedEventArgs) Handles slThumbnails.ToolClicked
        e.Handled = True
        Select Case e.Tool.Name
            Case "toolNew"
                ' New pictures come from image files instead of a blank row; edit and delete work
                ' on the "Caption" column.
                Me.ImportNarrativePictures()
            Case "toolEdit"
                Common.Globals.SimpleEdit(e.SmartList.Items, "Caption")
            Case "toolDelete"
                Common.Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Caption", Me.ParentForm)

            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub LibraryNotesEditBox_ExpandClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LibraryNotesEditBox.ExpandClicked
        BriroZo.Utils.Development.NotYetActive("Expanded Notes Editor")
    End Sub

    Private Sub LibraryNotesEditBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles LibraryNotesEditBox.Validated
        ' Notes are written to the database each time the edit box validates, not only on close.
        Me.SaveLibraryNotes()
    End Sub

    Private Sub ButtonHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowSelected.Click, _
            btnSave.Click, btnCancel.Click

        Select Case True
            Case sender Is btnShowSelected
                Dim NarrativeLevelInfo As Residential.Forms.LibraryForms.SelectedNarrativesDialog.LevelInfo
                NarrativeLevelInfo = Residential.Forms.LibraryForms.SelectedNarrativesDialog.Display(Me.CurrentLibrary)
                ' Display returns Nothing when the dialog is dismissed without a choice, and then
                ' nothing is selected.
                If NarrativeLevelInfo Is Nothing Then Exit Sub
                Me.SelectItem(NarrativeLevelInfo.Level, NarrativeLevelInfo.ID)
            Case sender Is btnCancel
                ' Cancel re-reads the row into the editor, dropping edits that were never written
                ' to it; clearing the flag hides Save and Cancel through IsDirtyChanged.
                Me.MainNarrativeEditor.ReadFrom(Me.cxNarratives.CurrentRow)
                Me.DirtyStateManager.IsDirty = False
            Case sender Is btnSave
                ' The editor's contents go into the row first, so SaveNarrative persists the edits
                ' and then re-reads the same values.
                Me.MainNarrativeEditor.WriteTo(Me.cxNarratives.CurrentRow)
                Me.SaveNarrative(Me.cxNarratives.CurrentRow)
        End Select
    End Sub

    Private Sub NarrativeEditor_ExpandRequested(ByVal Sender As Object, ByVal E As System.EventArgs) Handles MainNarrativeEditor.ExpandRequested
        ' The in-place edits are written into the row before the popup opens, so it starts from
        ' them; if the popup is cancelled, RejectChanges undoes these written values together with
        ' the popup's.
        Dim NarrativeRow As DataRow = cxNarratives.CurrentRow
        Me.MainNarrativeEditor.WriteTo(NarrativeRow)
        Me.PopupNarrativeEditor(NarrativeRow)
    End Sub

    Private Sub DirtyStateManager_IsDirtyChanged(ByVal Sender As Object, ByVal E As BriroZo.Components.DirtyStateManager.IsDirtyChangedEventArgs) Handles DirtyStateManager.IsDirtyChanged
        ' Both buttons are shown exactly while there are unsaved edits.
        Me.btnCancel.Visible = E.IsDirty
        Me.btnSave.Visible = E.IsDirty
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Only one bookmark is kept, and each BookmarkItem call replaces it; it stays 0 until the
    ''' first call.
    ''' </summary>
    Private LastBookmarkedID As Integer

    Public Sub BookmarkItem()
        LastBookmarkedID = Me.cxNarratives.CurrentRow.ID
        MsgBox("Narrative marked")
    End Sub

    Public Sub JumpToLastBookmark()
        ' Narrative-level selection resolves the narrative's branch and reloads section, category
        ' and component before the narrative itself.
        Me.SelectItem(DAL.Enums.HeirarchyLevelEnum.Narrative, LastBookmarkedID)
    End Sub

    Public Sub SelectLibrary()
        ' The dialog returns Nothing on cancel, which leaves the current library unchanged.
        Dim MyLibrary As DAL.LibraryAccess.LibrariesRow = _
            Common.Forms.LibraryForms.SelectLibraryDialog.Display(MainLibrariesCollection, Me.CurrentLibrary, Me.ParentForm)

        If MyLibrary Is Nothing Then Exit Sub

        Me.CurrentLibrary = MyLibrary
    End Sub

    Public Sub CreateLibrary()
        ' The created library becomes current, which loads its sections and documents through the
        ' setter.
        Dim NewLibrary As DAL.LibraryAccess.LibrariesRow = _
                Forms.LibraryForms.CreateLibraryDialog.Prompt(Me.CurrentLibrary, Nothing)

        If NewLibrary Is Nothing Then Exit Sub

        Me.CurrentLibrary = NewLibrary
    End Sub

    Public Sub RenameLibrary()
        If Common.Forms.SimpleItemDialog.Display(Me.CurrentLibrary, "Name", Nothing) = Windows.Forms.DialogResult.OK Then
            ' The rename reloads the libraries, so the editor takes the reloaded row of its library.
            Me.CurrentLibrary = MainLibrariesCollection.CurrentRow
        End If
    End Sub

    Public Sub DeleteLibrary()
        ' Only an OK from the strong confirmation goes on; the following dialog has no preselected
        ' library.
        If Common.Forms.ConfirmDeleteStrongDialog.Prompt(Me.CurrentLibrary, "Name", Nothing) <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim NewLibrary As DAL.LibraryAccess.LibrariesRow = _
            Common.Forms.LibraryForms.SelectLibraryDialog.Display(MainLibrariesCollection, Nothing, Me.ParentForm)

        ' If no replacement library is chosen, the panel closes and ClosePanel falls back to the
        ' collection's current row because the deleted row is no longer live.
        If NewLibrary Is Nothing Then
            Me.ClosePanel()
        Else
            Me.CurrentLibrary = NewLibrary
        End If
    End Sub

    Public Sub BackupLibrary()
        ' Nothing means the file prompt was cancelled.
        Dim BackupFilename As String = Common.IO.PromptForBackupFilename("R5", Common.IO.BackupType.Library, Me.CurrentLibrary.Name)
        If BackupFilename Is Nothing Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' The library is exported by ID into the transport object and then written to the chosen
        ' file while the wait cursor shows.
        With New Residential.Transport.TransportDesktop
            .ExportLibrary(Me.CurrentLibrary.ID)
            .SaveLibraryToFile(BackupFilename)

            MsgBox(String.Format("The '{0}' library was backed up successfully.", Me.CurrentLibrary.Name), MsgBoxStyle.Information, "Backup Successful")
        End With

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub RestoreLibrary()
        ' An empty array means the prompt was cancelled; only the first filename is used.
        Dim ImportFilename() As String = Common.IO.PromptForRestoreFilenames("R5", Common.IO.BackupType.Library, False)
        If ImportFilename.Length = 0 Then Exit Sub

        'Get the libraries check to see which matching libraries are present.
        Dim ExistingLibraryNames As New ArrayList
        ' The names present before the restore are captured so that, after reloading, the names
        ' the restore added can be found.
        For Each LibraryRow As LibrariesRow In MainLibrariesCollection.Rows
            ExistingLibraryNames.Add(LibraryRow.Name)
        Next

        If Transport.SelectRestoresDialog.Display(Common.Transport.ImportTypeEnum.R5, ImportFilename(0), False) = Windows.Forms.DialogResult.OK Then
            ' The collection is reloaded so the restored libraries appear in it.
            MainLibrariesCollection.Load(True)

            Dim NewLibraryNames As New ArrayList
            For Each LibraryRow As LibrariesRow In MainLibrariesCollection.Rows
                NewLibraryNames.Add(LibraryRow.Name)
            Next

            Dim NewLibraries As Integer = 0
            ' Removing every prior name leaves only the new ones: before {A, B} and after {A, B,
            ' C} leaves {C}. ArrayList.Contains and Remove use Equals, so these names match
            ' case-sensitively.
            For Index As Integer = 0 To ExistingLibraryNames.Count - 1
                If NewLibraryNames.Contains(ExistingLibraryNames(Index)) Then NewLibraryNames.Remove(ExistingLibraryNames(Index))
            Next

            ' No new name means the restore replaced a library that already existed, so the file
            ' is read again to learn which library it held.
            If NewLibraryNames.Count = 0 Then
                With New Residential.Transport.TransportDesktop
                    .LoadLibraryFromFile(ImportFilename(0))
                    ' The switch is offered only when the file holds exactly one library and it
                    ' isn't already current; String.Equals here is case-sensitive.
                    If .GetLibraryNames.Length = 1 AndAlso (CurrentLibrary Is Nothing OrElse Not CurrentLibrary.Name.Equals(.GetLibraryNames(0))) Then
                        Dim Response As MsgBoxResult = MsgBox("Restore Successful!" & vbCrLf & vbCrLf & " Would you like to switch to the '" & .GetLibraryNames(0) & "' library now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Switch Libraries")
                        If Response = MsgBoxResult.Yes Then
                            Dim idx As Integer = MainLibrariesCollection.Find("Name", .GetLibraryNames(0))
                            ' Find gives the row index for the name, and assigning its row through
                            ' the setter reloads the editor for that library.
                            CurrentLibrary = MainLibrariesCollection.Item(idx).Row
                        End If
                        ' Leaving here skips the general message and the reload below, since the
                        ' prompt already reported success.
                        Exit Sub
                    End If
                End With
            ElseIf NewLibraryNames.Count = 1 Then
                ' Exactly one new library: the switch is offered unless it is the current one. Two
                ' or more new libraries fall through to the general message.
                If (CurrentLibrary Is Nothing OrElse CurrentLibrary.Name.Equals(NewLibraryNames(0)) = False) Then
                    Dim Response As MsgBoxResult = MsgBox("Restore Successful!" & vbCrLf & vbCrLf & " Would you like to switch to the '" & NewLibraryNames(0) & "' library now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Switch Libraries")
                    If Response = MsgBoxResult.Yes Then
                        Dim idx As Integer = MainLibrariesCollection.Find("Name", NewLibraryNames(0))
                        CurrentLibrary = MainLibrariesCollection.Item(idx).Row
                    End If
                    Exit Sub
                End If
            End If

            MsgBox("Restore Successful!", MsgBoxStyle.Information, "Restore Successful")
            ' Assigning the property to itself reruns the setter, so the current library's
            ' sections, documents, banner and notes are reloaded from the restored data.
            Me.CurrentLibrary = Me.CurrentLibrary
            Me.cxCategories.LoadByID(Me.cxSections.CurrentID) ' Ensure that the category listbox is loaded in the user's current library.
        End If
    End Sub

    ''' <summary>Selects the item in the library editor's current hierarchy.</summary>
    ''' <remarks>Use this method to automatically filter the library editor to the item you want to display.</remarks>
    Public Sub SelectItem(ByVal Item As DataRow)
        ' The ID is read from the "ID" column, and the row's type picks the hierarchy level; any
        ' other row type raises ArgumentException.
        Dim ItemID As Integer = CInt(Item("ID"))

        Select Case True
            Case TypeOf Item Is DAL.LibraryAccess.LibrariesRow
                Me.SelectItem(DAL.Enums.HeirarchyLevelEnum.Library, ItemID)
            Case TypeOf Item Is DAL.LibraryAccess.LibrarySectionsRow
                Me.SelectItem(DAL.Enums.HeirarchyLevelEnum.Section, ItemID)
            Case TypeOf Item Is DAL.LibraryAccess.LibraryCategoriesRow
                Me.SelectItem(DAL.Enums.HeirarchyLevelEnum.Category, ItemID)
            Case TypeOf Item Is DAL.LibraryAccess.LibraryComponentsRow
                Me.SelectItem(DAL.Enums.HeirarchyLevelEnum.Component, ItemID)
            Case TypeOf Item Is DAL.LibraryAccess.LibraryNarrativesRow
                Me.SelectItem(DAL.Enums.HeirarchyLevelEnum.Narrative, ItemID)
            Case Else
                Throw New ArgumentException("You cannot use SelectItem for a row of type " & Item.GetType.ToString)
        End Select
    End Sub

    ''' <summary>Selects the item given its level and ID in the library editor's current hierarchy.</summary>
    ''' <remarks>Use this method to automatically filter the library editor to the item you want to display.</remarks>
    Public Sub SelectItem(ByVal Level As DorraNex.Residential.DAL.Enums.HeirarchyLevelEnum, ByVal ID As Integer)
        ' GetItemBranch returns the ancestor IDs of the item, and each level is loaded from the
        ' top down to the requested one. Levels above the target get True as the third argument
        ' and the target gets False. For Level = Category, sections load with True, categories
        ' load with False, and the method exits. Library level exits before loading anything.
        Dim UseFind As Boolean = False

        Dim CurrentLibraryItemBranch As DAL.LibraryAccess.LibraryItemBranchRow = _
            DAL.LibraryAccess.GetItemBranch(Level, ID)

        With CurrentLibraryItemBranch
            UseFind = Level = DAL.Enums.HeirarchyLevelEnum.Library
            If UseFind Then Exit Sub

            UseFind = Level = DAL.Enums.HeirarchyLevelEnum.Section
            Me.cxSections.LoadByID(.LibrarySection_ID, Common.Enums.IDTypeEnum.Old, Not UseFind)
            If UseFind Then Exit Sub

            UseFind = Level = DAL.Enums.HeirarchyLevelEnum.Category
            Me.cxCategories.LoadByID(.LibraryCategory_ID, Common.Enums.IDTypeEnum.Old, Not UseFind)
            If UseFind Then Exit Sub

            UseFind = Level = DAL.Enums.HeirarchyLevelEnum.Component
            Me.cxComponents.LoadByID(.LibraryComponent_ID, Common.Enums.IDTypeEnum.Old, Not UseFind)
            If UseFind Then Exit Sub

            ' Reached only for the narrative level, which loads through the two-argument overload.
            Me.cxNarratives.LoadByID(.LibraryNarrative_ID, Common.Enums.IDTypeEnum.Old)
        End With
    End Sub

    Private Sub SaveLibraryNotes()
        ' Needs a current library; ClosePanel checks for it, and UpdateUI disables the edit box
        ' when there is none, so Validated can't fire without one.
        Me.CurrentLibrary.Notes = Me.LibraryNotesEditBox.RichText
        Common.DAL.Collections.IVCollectionBase.SaveItem(Me.CurrentLibrary)
    End Sub

    Private Sub SaveNarrative(ByVal Narrative As DAL.LibraryAccess.LibraryNarrativesRow)
        ' The saved row is made current again, so a row just created from the list's New tool
        ' becomes the selection.
        Me.cxNarratives.Save(Narrative)
        Me.cxNarratives.CurrentRow = Narrative

        'In case this function is being called from the ExpandRequested event, restore the compact view
        Me.MainNarrativeEditor.ReadFrom(Narrative)
        ' The editor is re-read from the saved row and the flag cleared, which hides Save and
        ' Cancel.
        Me.DirtyStateManager.IsDirty = False
    End Sub

    Private Sub PopupNarrativeEditor(ByVal Narrative As DataRow)
        ' Only OK saves; any other result discards the changes.
        Dim DialogResult As Windows.Forms.DialogResult = Common.Forms.NarrativeEditDialog.Display(Narrative, Me.ParentForm)

        If DialogResult = Windows.Forms.DialogResult.OK Then
            Me.SaveNarrative(Narrative)
        Else
            ' A row that is still detached was never added to a table and is simply dropped; an
            ' attached row is rolled back with RejectChanges, and the in-place editor is refreshed
            ' to match.
            If Narrative.RowState <> DataRowState.Detached Then
                Narrative.RejectChanges()
                Me.MainNarrativeEditor.ReadFrom(Narrative)
                Me.DirtyStateManager.IsDirty = False
            End If
        End If
    End Sub

    Private Sub MoveCopyItem(ByVal Items As Common.DAL.Collections.IVCollectionBase, _
            ByVal OperationType As BriroZo.Enums.MoveCopyModeEnum)
        ' The dialog returns Nothing on cancel; otherwise it gives the level and ID of the item
        ' after the move or copy, and selecting it shows the item where it now lives.
        Dim MoveCopyInfo As Forms.LibraryForms.LibraryMoveCopy.DialogRetType = Residential.Desktop.Forms.LibraryForms.LibraryMoveCopy.Display(Items, OperationType, Me.ParentForm)
        If MoveCopyInfo Is Nothing Then Exit Sub

        With MoveCopyInfo
            Me.SelectItem(.Level, .ID)
        End With
    End Sub

#End Region

#Region " Properties "

    ' =========================================================================
    ' CurrentLibrary Property
    ' =========================================================================
    ''' <summary>Stores a reference to the current library.</summary>
    Private WithEvents _CurrentLibrary As LibrariesRow
    ''' <summary>Gets or sets a reference to the current library.</summary>
    Public Property CurrentLibrary() As LibrariesRow
        Get
            Return Me._CurrentLibrary
        End Get

        Set(ByVal Value As LibrariesRow)
            ' UpdateUI runs before the loads, so the banner, notes and library tool states already
            ' reflect the new value. A value of Nothing clears the editor, sends Nothing to every
            ' load and leaves LastAccessedLibrary unchanged.
            Me._CurrentLibrary = Value

            Me.UpdateUI()

            Dim LibraryID As Integer? = Nothing
            If Me._CurrentLibrary IsNot Nothing Then
                LibraryID = Me._CurrentLibrary.ID
                Globals.MainLibrariesCollection.LastAccessedLibrary = Me._CurrentLibrary
            End If

            Me.cxSections.LoadByID(LibraryID)
            Me.cxForms.LoadByID(LibraryID)
            Me.cxContracts.LoadByID(LibraryID)
            Me.cxLetters.LoadByID(LibraryID)

        End Set
    End Property

    ' =========================================================================
    ' CurrentNarrative Property
    ' =========================================================================
    ''' <summary>Returns a reference to the current narrative.</summary>
    Public Property CurrentNarrative() As LibraryNarrativesRow
        Get
            Return Me.cxNarratives.CurrentRow
        End Get
        Set(ByVal Value As LibraryNarrativesRow)
        End Set
    End Property

    ''' <summary>Determines whether the narrative editor is visible in the narratives tab.</summary>
    <System.ComponentModel.DefaultValueAttribute(True)> _
    Public Property NarrativeEditorVisible() As Boolean
        Get
            Return Me.pnlNarrativeEditor.Visible
        End Get
        Set(ByVal Value As Boolean)
            Me.pnlNarrativeEditor.Visible = Value

            'Resize the narrative listbox accordingly.
            Me.NarrativesLayoutPanel.SetRowSpan(Me.slNarratives, IIf(Value, 1, 2))
            ' Writing only after Loaded keeps the constructor's default of True from overwriting
            ' the stored preference.
            If Loaded Then Globals.ProgramOptions.LibraryEditor.NarrativeEditorVisible = Value
        End Set
    End Property

#End Region

#Region " UI Management Methods "

    ''' <summary>
    ''' Updates the UI to reflect the current status of the library editor.
    ''' </summary>
    Public Sub UpdateUI()
        If Me._CurrentLibrary Is Nothing Then
            Me.MainBanner.Text = "Library Editor"

            With Me.LibraryNotesEditBox
                .RichText = String.Empty
                .Enabled = False
            End With

        Else
            With Me.LibraryNotesEditBox
                ' Notes that aren't valid rich text make the RichText assignment throw, and they
                ' are then shown as plain text.
                Try
                    .RichText = Me._CurrentLibrary.Notes
                Catch ex As Exception
                    .Text = Me._CurrentLibrary.Notes
                End Try
                .Enabled = True
            End With

            Me.MainBanner.Text = String.Format("Editing the '{0}' Library", Me._CurrentLibrary.Name)
        End If

        ' Delete and Select are enabled only when more than one library exists.
        Me.toolDeleteLibrary.Enabled = MainLibrariesCollection.Count > 1
        Me.toolSelectLibrary.Enabled = Me.toolDeleteLibrary.Enabled
    End Sub

#End Region

#Region " Import Narrative Pictures "

    Private Sub ImportNarrativePictures()
        Dim FilenameList() As String
        FilenameList = BriroZo.Utils.CommonDialogs.PromptForImageFiles(True, Nothing, ".jpg")
        ' Nothing means the file prompt was cancelled.
        If FilenameList Is Nothing Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the long import starts.
        Application.DoEvents()

        ' Each picture is cropped to fill 800×800, and its thumbnail is cropped to fill 128×128
        ' from that full image, not from the source file. Both are stored as JPEG bytes.
        Dim FullSize As New Size(800, 800)
        Dim ThumbSize As New System.Drawing.Size(128, 128)
        If FilenameList Is Nothing Then Exit Sub

        Dim CompleteFilename As String = String.Empty
        Dim SourceImage As System.Drawing.Image = Nothing
        Dim FullImage As System.Drawing.Image = Nothing
        Dim FullImageBytes() As Byte = Nothing
        Dim ThumbImage As System.Drawing.Image = Nothing
        Dim ThumbImageBytes() As Byte = Nothing
        Dim PictureCaption As String = String.Empty

        'Create a list of files that couldn't be loaded
        Dim FileList As New List(Of String)
        ' Static keeps one table adapter per panel instance across calls instead of creating one
        ' for every import.
        Static PicturesTA As New LibraryNarrativePicturesTableAdapter
        For Each CompleteFilename In FilenameList
            Try
                'Get the name of the file.
                Dim File As New IO.FileInfo(CompleteFilename)
                ' The caption is the file name without its extension: for "Front Porch.jpg", Name
                ' has 15 characters and Extension ".jpg" has 4, so Substring(0, 11) gives "Front
                ' Porch".
                PictureCaption = File.Name.Substring(0, File.Name.Length - File.Extension.Length)
                File = Nothing

                'Create a full size image
                SourceImage = System.Drawing.Image.FromFile(CompleteFilename)
                FullImage = BriroZo.Utils.GDI.ResizeImage(SourceImage, FullSize, BriroZo.Enums.ResizeModeEnum.CropToFill, BriroZo.Enums.ImageResizeQuality.Better)
                FullImageBytes = BriroZo.Utils.GDI.CreateByteArrayFromImage(FullImage, Imaging.ImageFormat.Jpeg)

                'Create a thumbnail.
                ThumbImage = BriroZo.Utils.GDI.ResizeImage(FullImage, ThumbSize, BriroZo.Enums.ResizeModeEnum.CropToFill, BriroZo.Enums.ImageResizeQuality.Better)
                ThumbImageBytes = BriroZo.Utils.GDI.CreateByteArrayFromImage(ThumbImage, Imaging.ImageFormat.Jpeg)

                ' Both byte arrays are stored against the current narrative ID, and the other
                ' columns are left as Nothing.
                PicturesTA.Insert(Nothing, Me.cxNarratives.CurrentID, PictureCaption, Nothing, FullImageBytes, Nothing, Nothing, ThumbImageBytes, Nothing)
            Catch ex As Exception
                'Add file to Error List
                FileList.Add(CompleteFilename)
            Finally
                ' The three images are disposed for every file, even after a failure, and the
                ' variables are reset so the next file never disposes them again.
                If ThumbImage IsNot Nothing Then ThumbImage.Dispose()
                If FullImage IsNot Nothing Then FullImage.Dispose()
                If SourceImage IsNot Nothing Then SourceImage.Dispose()
                ThumbImage = Nothing
                FullImage = Nothing
                SourceImage = Nothing
            End Try
        Next

        'If there are any files that couldn't be handled, alert that they weren't used.
        If FileList.Count > 0 Then MsgBox("The following files could not be loaded:" & vbCrLf & vbCrLf & String.Join(vbCrLf, FileList.ToArray))

        ' The thumbnail list is reloaded so the inserted pictures appear.
        Me.cxThumbnails.LoadByID(Me.cxNarratives.CurrentID)
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

#End Region

#Region " R3 Library Import "

    Private Sub ImportR3Library()
        Dim WarningMsg As String = "Warning - you should compare the narrative types in R3 with those defined in R5." & vbCr
        WarningMsg &= "  Any R3 type that is spelled differently from an R5 type will be imported as a new type." & vbCr
        WarningMsg &= "  If you take the time to rename similar types now, you will avoid 'Narrative Type' redundancy." & vbCr
        ' Cancel stops the import; OK runs the import dialog and then reloads the library list.
        If MsgBox(WarningMsg, MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "R3 Library Import Warning") = MsgBoxResult.Cancel Then Exit Sub

        R3Imports.SelectImportedLibraryDialog.Display()
        MainLibrariesCollection.Load(True)

        ' With a single library it becomes current at once; otherwise the user picks one, and
        ' cancelling that keeps the current library.
        If MainLibrariesCollection.Count = 1 Then
            CurrentLibrary = MainLibrariesCollection.DataTable.Rows(0)
        Else
            Me.SelectLibrary()
        End If
    End Sub

#End Region

#Region " R4 Library Import "

    ''' <summary>
    ''' Follows the same sequence as the R3 import, with its own import dialog.
    ''' </summary>
    Private Sub ImportR4Library()
        Dim WarningMsg As String = "Warning - you should compare the narrative types in R4 with those defined in R5." & vbCr
        WarningMsg &= "  Any R4 type that is spelled differently from an R5 type will be imported as a new type." & vbCr
        WarningMsg &= "  If you take the time to rename similar types now, you will avoid 'Narrative Type' redundancy." & vbCr
        If MsgBox(WarningMsg, MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "R4 Library Import Warning") = MsgBoxResult.Cancel Then Exit Sub

        R4Imports.R4SelectImportedLibraryDialog.Display()
        MainLibrariesCollection.Load(True)

        If MainLibrariesCollection.Count = 1 Then
            CurrentLibrary = MainLibrariesCollection.DataTable.Rows(0)
        Else
            Me.SelectLibrary()
        End If
        ' The narrative types are reloaded because the warning notes that an imported type spelled
        ' differently becomes a new type, which the editor would not yet list.
        Me.MainNarrativeEditor.ReloadNarrativeTypes()

    End Sub

#End Region


End Class
End Namespace
