' Edits one inspection as a drill-down from sections to categories, components, narratives and
' narrative picture thumbnails. Each collection's CurrentIDChanged handler loads the next level
' with the ID just made current, so loading sections in OnLoad starts the chain. The shared
' inspections collection is heard through WithEvents, so changes made elsewhere, such as the
' General Info dialog, refresh the banner, notes, invoice menus and cover picture. The in-place
' narrative editor feeds a DirtyStateManager: Save writes the editor into the current narrative,
' marks it selected, marks its branch visited and persists it, while Cancel rereads the row.
' SelectItem walks a stored branch from the inspection down to any level and reloads each
' collection on the way. Option Compare Text makes string comparisons such as the tool names in
' the Select Case blocks case-insensitive.
Option Compare Text

Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.Enums
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.InspectionAccess.InspectionNarrativesRow
Imports DorraNex.Common.Forms
Imports DorraNex.Common.Interfaces
Imports BriroZo.Utils.Development
Imports BriroZo.Utils.CommonDialogs
Imports BriroZo.Utils.GDI
Imports BriroZo.Enums
Imports DorraNex.Common
Imports DorraNex.Common.Invoicing.Forms
Imports DorraNex.Residential.Forms
Imports DorraNex.Residential.Forms.InspectionForms
Imports DorraNex.Residential.Desktop.Forms.InspectionForms
Imports DorraNex.Common.Enums

Namespace MDIPanels

Partial Public Class InspectionEditor
    Inherits DorraNex.Common.MDIPanels.MDIPanel

    ''' <summary>
    ''' The row being edited. InspectionInfoChanged replaces it with the shared collection's current
    ''' copy, and ID, notes, invoice and cover image are read from it.
    ''' </summary>
    Public Inspection As InspectionsRow

    ''' <summary>
    ''' Not created here: the constructor takes the shared collection for this inspection.
    ''' ClosePanel sets it to Nothing, which, as a WithEvents field, detaches InspectionInfoChanged.
    ''' </summary>
    Private WithEvents cxInspections As InspectionsCollection
    ''' <summary>
    ''' The three document collections differ only by DocumentType, and OnLoad loads each with the
    ''' inspection's ID.
    ''' </summary>
    Private WithEvents cxForms As New InspectionDocumentsCollection(DocumentType.Forms)
    Private WithEvents cxContracts As New InspectionDocumentsCollection(DocumentType.Contracts)
    Private WithEvents cxLetters As New InspectionDocumentsCollection(DocumentType.Letters)
    ''' <summary>
    ''' The hierarchy collections start empty and are filled one level at a time by the
    ''' CurrentIDChanged handlers below.
    ''' </summary>
    Private WithEvents cxSections As New InspectionSectionsCollection
    Private WithEvents cxCategories As New InspectionCategoriesCollection
    Private WithEvents cxComponents As New InspectionComponentsCollection
    Private WithEvents cxNarratives As New InspectionNarrativesCollection
    ''' <summary>
    ''' Thumbnails are loaded by narrative ID whenever the current narrative changes.
    ''' </summary>
    Private WithEvents cxThumbnails As New InspectionNarrativePictureThumbnailsCollection

    Public Sub New(ByVal Inspection As InspectionsRow)
        MyBase.New()
        'This call is required by the Windows Form Designer
        InitializeComponent()

        Me.Inspection = Inspection
        Inspection.SetLastOpenedTime()
        ' The shared collection is taken before the lists are bound, so SelectItem and
        ' InspectionInfoChanged work on the same object that other editors of this inspection use.
        Me.cxInspections = IVCollectionBase.GetIVCollection(Inspection)

        ' The lists are bound to empty collections here, and the rows appear once OnLoad and the
        ' change handlers load them.
        slSections.Items = cxSections
        slCategories.Items = cxCategories
        slComponents.Items = cxComponents
        slNarratives.Items = cxNarratives
        slThumbnails.Items = cxThumbnails
        dcmForms.Items = cxForms
        dcmContracts.Items = cxContracts
        dcmLetters.Items = cxLetters

        'Mark this inspection as touched
        Dim inspectionHistory As New DorraNex.Common.History.DAL.InspectionHistoryCollection(True)
        ' History gets an entry only when none exists for this inspection ID, so reopening an
        ' inspection does not add a duplicate.
        If Not inspectionHistory.FindByInspectionID(Inspection.ID).HasValue Then
            inspectionHistory.AddToHistory(Inspection)
        End If

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' In the designer nothing is loaded from the database.
        If IsDesignTime() Then
            Return
        End If

        ' The narrative editor's dirty state is linked into the panel's, then cleared so the panel
        ' does not start out flagged as changed.
        Me.DirtyStateManager.Link(MainNarrativeEditor.DirtyStateManager)
        Me.DirtyStateManager.IsDirty = False

        ' Sections are loaded by inspection ID. When a section becomes current, its handler loads
        ' categories, and so on down the hierarchy.
        cxSections.LoadByID(Inspection.ID)
        cxForms.LoadByID(Inspection.ID)
        cxContracts.LoadByID(Inspection.ID)
        cxLetters.LoadByID(Inspection.ID)

        UpdateUI()
        ' Visibility is restored from the program options. The property setter also adjusts the
        ' narratives list's row span.
        NarrativeEditorVisible = Globals.ProgramOptions.InspectionEditor.NarrativeEditorVisible
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        Touch()
        MyBase.OnEnter(e)
    End Sub

    Public Overrides Sub ClosePanel()
        ' Notes are saved, and the shared inspections collection no longer heard, before the base
        ' class closes the panel.
        SaveNotes()
        cxInspections = Nothing
        MyBase.ClosePanel()
    End Sub

#Region " Event Handlers "

    Private Sub MenuHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseInspectionMenuItem.Click, ExitAppMenuItem.Click, AboutMenuItem.Click, PrintMenuItem.Click, GeneralInfoMenuItem.Click, SelectedNarrativesMenuItem.Click, mnuTechSupport.Click, mnuGoToMeeting.Click, mnuEditInvoice.Click, mnuEditCompany.Click, mnuEmailTechSupport.Click, PrintInvoiceMenuItem.Click, PrintSummaryMenuItem.Click
        ' Select Case True runs the first Case whose test is True, so the sender's identity picks
        ' the menu action.
        Select Case True
            Case sender Is GeneralInfoMenuItem
                InspectionInfoDialog.Display(Inspection, Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OkCancel, ParentForm)
            Case sender Is ExitAppMenuItem
                Application.Exit()
            Case sender Is AboutMenuItem
                AppCommands.ShowAbout()
            Case sender Is mnuTechSupport
                AppCommands.ShowTechSupportUpload()
            Case sender Is mnuGoToMeeting
                GoToMeetingDialog.Prompt(ParentForm)
            Case sender Is mnuEditInvoice
                EditInvoice()
            Case sender Is mnuEditCompany
                DorraNex.Common.Globals.EditCompanyInfo(DorraNex.Common.Security.InspectorCount)
            Case sender Is CloseInspectionMenuItem
                ClosePanel()
            Case sender Is PrintMenuItem
                ' The Boolean is False here and True only for the summary menu item below.
                AppCommands.PrintInspection(Inspection, False)
            Case sender Is PrintSummaryMenuItem
                AppCommands.PrintInspection(Inspection, True)
            Case sender Is PrintInvoiceMenuItem
                AppCommands.PrintInvoice(Inspection)
            Case sender Is mnuEmailTechSupport
                Common.Globals.EmailTechSupport()
            Case sender Is SelectedNarrativesMenuItem
                ' The dialog returns Nothing when dismissed. Otherwise it returns a level and an
                ' ID, which SelectItem opens.
                Dim info = SelectedNarrativesDialog.Display(Inspection)
                If info IsNot Nothing Then
                    SelectItem(info.Level, info.ID)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Handles clicks to all the buttons on this panel
    ''' </summary>
    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnShowSelectedNarratives.Click, btnSave.Click, btnCancel.Click
        Select Case True
            Case Sender Is btnShowSelectedNarratives
                Dim info = SelectedNarrativesDialog.Display(Inspection)
                If info IsNot Nothing Then
                    SelectItem(info.Level, info.ID)
                End If
            Case Sender Is btnCancel
                ' Cancel discards the in-place edits by rereading the current row, then clears the
                ' dirty flag that hid the buttons.
                MainNarrativeEditor.ReadFrom(cxNarratives.CurrentRow)
                DirtyStateManager.IsDirty = False

            Case Sender Is btnSave
                ' WriteTo must come first so the row holds the editor's text before
                ' SelectAndSaveNarrative saves it and reads it back.
                MainNarrativeEditor.WriteTo(cxNarratives.CurrentRow)
                SelectAndSaveNarrative(cxNarratives.CurrentRow) ' Sets Selected = True
        End Select
    End Sub

    Private Sub cxSections_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxSections.CurrentIDChanged
        cxCategories.LoadByID(cxSections.CurrentID)
    End Sub

    Private Sub cxCategories_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxCategories.CurrentIDChanged
        cxComponents.LoadByID(cxCategories.CurrentID)
    End Sub
    Private Sub cxComponents_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxComponents.CurrentIDChanged
        cxNarratives.LoadByID(cxComponents.CurrentID)
        ' After the narratives load, one selected narrative is enough to mark the section,
        ' category and component as visited. The loop stops at the first match, so the branch is
        ' saved once.
        For Each row As DataRowView In cxNarratives
            If CType(row.Row, InspectionNarrativesRow).Selected Then
                MarkCurrentBranchAsVisited()
                Return
            End If
        Next
    End Sub

    Private Sub cxNarratives_CurrentIDChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxNarratives.CurrentIDChanged
        ' Dirty tracking is off while the editor is filled from the newly current row, so loading
        ' a narrative's text never counts as an unsaved change.
        DirtyStateManager.Enabled = False
        Dim narrativeID = cxNarratives.CurrentID
        cxThumbnails.LoadByID(narrativeID)
        MainNarrativeEditor.ReadFrom(cxNarratives.CurrentRow)
        DirtyStateManager.Enabled = True
    End Sub

    ''' <summary>
    ''' This handler is shared by the sections, categories and components lists. Handled starts True
    ''' and is reset to False in Case Else, so unrecognised tools are left unhandled.
    ''' </summary>
    Private Sub ItemsWithNotes_ToolClicked(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ToolClickedEventArgs) Handles slComponents.ToolClicked, slCategories.ToolClicked, slSections.ToolClicked
        e.Handled = True

        Select Case e.Tool.Name
            Case "toolNew"
                ItemWithNotesDialog.Display(e.SmartList.Items, EditModeEnum.Add, ParentForm)
            Case "toolEdit"
                ItemWithNotesDialog.Display(e.SmartList.Items, EditModeEnum.Edit, ParentForm)
            Case "toolDelete"
                ' The "Name" column is passed for the delete confirmation. Narratives pass
                ' "Summary" and thumbnails pass "Caption".
                Common.Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Name", ParentForm)
            Case "toolCopy"
                MoveCopyItem(e.SmartList.Items, MoveCopyModeEnum.Copy)
            Case "toolMove"
                ' Sections can be copied but not moved. Categories and components can be both.
                If e.SmartList Is slSections Then
                    MsgBox("Sections are not moveable.", MsgBoxStyle.Exclamation, "Move Section")
                Else
                    MoveCopyItem(e.SmartList.Items, MoveCopyModeEnum.Move)
                End If
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub NarrativesSmartList_ToolClicked(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ToolClickedEventArgs) Handles slNarratives.ToolClicked
        e.Handled = True

        Select Case e.Tool.Name
            Case "toolNew"
                ' A new row from CreateNewRow goes straight to the popup editor. If the popup is
                ' not confirmed and the row is still Detached, it is left as is.
                PopupNarrativeEditor(e.SmartList.Items.CreateNewRow)
            Case "toolEdit"
                PopupNarrativeEditor(e.SmartList.Items.CurrentRow)
            Case "toolDelete"
                Common.Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Summary", ParentForm)
            Case "toolMove"
                MoveCopyItem(e.SmartList.Items, MoveCopyModeEnum.Move)
            Case "toolCopy"
                MoveCopyItem(e.SmartList.Items, MoveCopyModeEnum.Copy)

            Case "toolShowInPlaceEditor"
                ' Toggles the in-place editor. The setter persists the choice once the panel is
                ' loaded.
                NarrativeEditorVisible = Not NarrativeEditorVisible
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub slThumbnails_ToolClicked(ByRef sender As Object, ByRef e As DorraNex.Common.Controls.SmartList.ToolClickedEventArgs) Handles slThumbnails.ToolClicked
        e.Handled = True

        Select Case e.Tool.Name
            Case "toolNew"
                ' New thumbnails come from importing image files into the current narrative.
                ImportNarrativePictures()
            Case "toolEdit"
                ' After a caption is confirmed, the current narrative is marked selected and
                ' saved, and its branch is marked visited.
                If DorraNex.Common.Globals.SimpleEdit(e.SmartList.Items, "Caption") = System.Windows.Forms.DialogResult.OK Then
                    SelectAndSaveNarrative()
                End If

            Case "toolDelete"
                Common.Forms.ConfirmDeleteDialog.Prompt(e.SmartList.Items, "Caption", ParentForm)
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub InspectionInfoChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cxInspections.CurrentItemChanged
        ' A reload of the shared collection (General Info, SelectItem) replaces its rows; the
        ' editor goes on with the row the collection holds now.
        Inspection = cxInspections.FindRow("ID", Inspection.ID)
        UpdateUI()
    End Sub

    Private Sub ebNotes_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ebNotes.Validated
        ' Notes are saved each time the notes box passes validation, as well as on close.
        SaveNotes()
    End Sub

    Private Sub MainLinkBanner_PrintButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainLinkBanner.PrintButtonClicked
        AppCommands.PrintInspection(Inspection, False)
    End Sub

    Private Sub NarrativeEditor_ExpandRequested(ByVal Sender As Object, ByVal E As EventArgs) Handles MainNarrativeEditor.ExpandRequested
        ' The in-place text is written to the row first, so the popup opens with any unsaved edits
        ' instead of the stored text.
        Dim currentRow = cxNarratives.CurrentRow
        MainNarrativeEditor.WriteTo(currentRow)
        PopupNarrativeEditor(currentRow)
    End Sub

    Private Sub DirtyStateManager_IsDirtyChanged(ByVal Sender As Object, ByVal E As BriroZo.Components.DirtyStateManager.IsDirtyChangedEventArgs) Handles DirtyStateManager.IsDirtyChanged
        ' Save and Cancel are shown only while the editor holds unsaved changes.
        btnCancel.Visible = E.IsDirty
        btnSave.Visible = E.IsDirty

    End Sub

    Private Sub slvNarratives_SelectedChanged(ByVal sender As Object, ByVal e As Common.Controls.SmartListView.ExtendedCellEventArgs) Handles slvNarratives.SelectedChanged
        ' Checking a narrative's Selected cell marks its branch visited. Unchecking it leaves the
        ' visited flags as they are.
        If e.Cell.Value = True Then
            MarkCurrentBranchAsVisited()
        End If

    End Sub


#End Region

#Region " Narrative Driver "

    Private Sub MainNarrativeEditor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MainNarrativeEditor.Validating
        ' The prompt appears only while the editor has unsaved changes. Answering Yes clears the
        ' editor text; No keeps the focus, and the edit, in the editor.
        If DirtyStateManager.IsDirty Then
            Const prompt = "You have unsaved changes. If you continue, your changes will be lost. Continue?"
            ' MsgBoxResult.Yes and DialogResult.Yes share the value 6, so the cast result compares
            ' correctly against DialogResult.Yes.
            Dim answer = CType( _
              MsgBox(prompt, MsgBoxStyle.Question _
                                 Or MsgBoxStyle.YesNo _
                                 , "Confirmation Required"), System.Windows.Forms.DialogResult)
            If answer = Windows.Forms.DialogResult.Yes Then
                MainNarrativeEditor.ResetText()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub SelectCoverPictureHandler(sender As Object, e As System.EventArgs) Handles CoverPicturePreview.RequestReplacePicture, CoverPicturePreview.RequestSelectPicture
        Dim path As String
        Dim img As Image
        ' The prompt repeats until a file loads as an image. Cancelling returns Nothing and leaves
        ' the cover unchanged, while a file that fails to load reaches Continue Do and asks again.
        Do
            path = PromptForImageFile("Select Cover Picture", Nothing, ".jpg")
            If path Is Nothing Then
                Return
            End If
            Try
                img = Image.FromFile(path)
            Catch
                MsgBox("The selected file doesn't appear to be a valid image file." & ControlChars.NewLine &
                       "Please try again.", MsgBoxStyle.Exclamation, "Invalid Image File")
                Continue Do
            End Try
            Exit Do
        Loop
        ' The cover image is saved through the shared collection's SaveItem, then the preview is
        ' redrawn from the updated row.
        Inspection.CoverImage = img
        IVCollectionBase.SaveItem(Inspection)
        CoverPicturePreview.Set(Inspection.Name, Inspection.InspectionAddress.ToString, Inspection.CoverImage)

    End Sub

    Private Sub SelectAndSaveNarrative()
        SelectAndSaveNarrative(cxNarratives.CurrentRow)
    End Sub

    Private Sub SelectAndSaveNarrative(ByVal Narrative As DataRow)
        'Set selected to true, save the narrative and save the currently visited branch
        Narrative.Item("Selected") = True
        MarkCurrentBranchAsVisited()
        cxNarratives.Save(Narrative)
        cxNarratives.CurrentRow = CType(Narrative, InspectionNarrativesRow)

        'Finally, sync our UI with the new text state
        MainNarrativeEditor.ReadFrom(Narrative)
        DirtyStateManager.IsDirty = False
    End Sub

    Private Sub PopupNarrativeEditor(ByVal Narrative As DataRow)
        ' On OK the row is selected and saved. Otherwise, a row already attached to a table has
        ' its pending edits rolled back and the in-place editor refreshed.
        Dim result = NarrativeEditDialog.Display(CType(Narrative, INarrative), ParentForm)
        If result = Windows.Forms.DialogResult.OK Then
            SelectAndSaveNarrative(Narrative)
        Else
            ' Rows still Detached, such as a just-created narrative, skip the rollback and the
            ' editor refresh.
            If Narrative.RowState <> DataRowState.Detached Then
                Narrative.RejectChanges()
                MainNarrativeEditor.ReadFrom(Narrative)
                DirtyStateManager.IsDirty = False
            End If
        End If
    End Sub

    Private Sub MoveCopyItem(ByVal Items As IVCollectionBase, ByVal OperationType As MoveCopyModeEnum)
        ' The dialog returns Nothing when cancelled. Otherwise it gives the moved or copied item's
        ' level and ID, and SelectItem opens it.
        Dim result = InspectionMoveCopy.Display(Items, OperationType, ParentForm)
        If result IsNot Nothing Then
            With result
                SelectItem(.Level, .ID)
            End With
        End If
    End Sub

#End Region

#Region " Methods for selecting, marking as visited "
    Public ReadOnly Property CurrentNarrative() As InspectionNarrativesRow
        Get
            ' The list's Items is cxNarratives, so this is the same row the editor reads and
            ' writes.
            Return slNarratives.Items.CurrentRow
        End Get
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property NarrativeEditorVisible() As Boolean
        Get
            Return pnlNarrativeEditor.Visible
        End Get
        Set(ByVal value As Boolean)
            ' enable/disable narrative editor
            pnlNarrativeEditor.Visible = value

            'extend/shrink narrative editor smartlist
            TableLayoutPanel_LibraryEditor.SetRowSpan(slNarratives, IIf(value, 1, 2))

            ' Below works together w/ the above to account for when narrative editor is made visible/invisible
            If Loaded Then

                Globals.ProgramOptions.InspectionEditor.NarrativeEditorVisible = value

            End If
        End Set
    End Property

    Public Sub SelectItem(ByVal Item As DataRow)
        ' Every row type accepted below is read through its ID column before its type is checked.
        Dim ID = CType(Item.Item("ID"), Integer)
        Select Case True
            Case TypeOf Item Is InspectionsRow
                SelectItem(HeirarchyLevelEnum.Inspection, ID)
            Case TypeOf Item Is InspectionSectionsRow
                SelectItem(HeirarchyLevelEnum.Section, ID)
            Case TypeOf Item Is InspectionCategoriesRow
                SelectItem(HeirarchyLevelEnum.Category, ID)
            Case TypeOf Item Is InspectionComponentsRow
                SelectItem(HeirarchyLevelEnum.Component, ID)
            Case TypeOf Item Is InspectionNarrativesRow
                SelectItem(HeirarchyLevelEnum.Narrative, ID)
            Case Else
                Throw New ArgumentException("You cannot use SelectItem for a row of type " & _
                                            Item.GetType.ToString)
        End Select
    End Sub

    ''' <summary>
    ''' Selects the item specified; all other items in different branches are deselected
    ''' </summary>
    Public Sub SelectItem(ByVal Level As DorraNex.Residential.DAL.Enums.HeirarchyLevelEnum, ByVal ID As Integer)
        ' GetItemBranch gives the IDs of every level above and including the target. Each
        ' collection is loaded with its own ID and a flag that is True for ancestors and False for
        ' the requested level. For example, Level = Category with ID 42 loads the inspection and
        ' section with True, loads category 42 with False, then returns.
        Dim branchRow = InspectionAccess.GetItemBranch(Level, ID)
        Dim IsRoot As Boolean = False
        With branchRow
            IsRoot = (Level = HeirarchyLevelEnum.Inspection)
            cxInspections.LoadByID(.Inspection_ID, IDTypeEnum.DBId, Not IsRoot)
            If IsRoot Then Return ' This is an Inspection; there is no narrative

            IsRoot = (Level = HeirarchyLevelEnum.Section)
            cxSections.LoadByID(.InspectionSection_ID, IDTypeEnum.DBId, Not IsRoot)
            If IsRoot Then Return

            IsRoot = (Level = HeirarchyLevelEnum.Category)
            cxCategories.LoadByID(.InspectionCategory_ID, IDTypeEnum.DBId, Not IsRoot)
            If IsRoot Then Return

            IsRoot = (Level = HeirarchyLevelEnum.Component)
            cxComponents.LoadByID(.InspectionComponent_ID, IDTypeEnum.DBId, Not IsRoot)
            If IsRoot Then Return

            ' The narrative level has no level below it, so it is loaded without the flag.
            cxNarratives.LoadByID(.InspectionNarrative_ID, IDTypeEnum.DBId)
        End With
    End Sub


#End Region

#Region " UI Updates "

    Private Sub UpdateUI()
        ' Reading the columns of a Deleted DataRow throws DeletedRowInaccessibleException, so a
        ' deleted inspection leaves the UI as it was.
        If Inspection.RowState <> DataRowState.Deleted Then
            With Inspection
                MainLinkBanner.Text = String.Format("Editing '{0}'", .Name)
                ebNotes.RichText = .Notes
                ' Both invoice menu items are enabled only when the inspection has an Invoice_ID.
                ' Print Invoice simply follows Edit Invoice.
                mnuEditInvoice.Enabled = Not Inspection.IsInvoice_IDNull
                PrintInvoiceMenuItem.Enabled = mnuEditInvoice.Enabled
                CoverPicturePreview.Set(.Name, .InspectionAddress.ToString, .CoverImage)
            End With
        End If
    End Sub

    Private Sub SaveNotes()
        'if the DataRow is Nothing(Not set yet) or deleted, then just return
        If Inspection Is Nothing OrElse Inspection.RowState = DataRowState.Deleted Then
            Return
        Else
            Inspection.Notes = ebNotes.RichText
            IVCollectionBase.SaveItem(Inspection)
        End If
    End Sub

    Private Sub ImportNarrativePictures()
        ' Returns Nothing when the user cancels, and then nothing is imported.
        Dim paths = PromptForImageFiles(True, Nothing, ".jpg")
        If paths Is Nothing Then Return
        ' The wait cursor is set and DoEvents lets it paint before the import loop starts.
        Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Dim maxPicDimension As New Size(800, 800)
        'we want to crop all thumbs to the same size since they will be used in drop downs
        Dim cropPicDimension As New Size(128, 128)
        Dim pictureInfo As System.IO.FileInfo
        If paths Is Nothing Then Return
        Dim picturePath As String = String.Empty
        Dim newPicture As Image = Nothing
        Dim newPictureByte() As Byte = Nothing
        Dim cropPicture As Image = Nothing
        Dim cropPictureByte() As Byte = Nothing

        Dim picUrl As String = String.Empty

        Dim errs As New List(Of String)

        ' As a Static local in an instance method, the table adapter is created once per panel and
        ' reused on later imports.
        Static narrativePictures As New InspectionAccessTableAdapters.InspectionNarrativePicturesTableAdapter
        Dim picId As System.Nullable(Of Int32)
        Dim thumbId As System.Nullable(Of Int32)
        For Each picturePath In paths
            Try
                pictureInfo = New System.IO.FileInfo(picturePath)
                ' Strips the extension from the file name: for "porch.jpg", Name has length 9 and
                ' Extension ".jpg" has length 4, so Substring(0, 5) gives "porch".
                picUrl = pictureInfo.Name.Substring(0, pictureInfo.Name.Length - pictureInfo.Extension.Length)
                pictureInfo = Nothing 'release resources
                newPicture = ResizeImage(Image.FromFile(picturePath), maxPicDimension, ResizeModeEnum.ReduceOnly)
                newPictureByte = CreateByteArrayFromImage(newPicture)
                'do not upsample, so crop to 128 x 128 and save byte of cropped pic
                cropPicture = ResizeImage(newPicture, cropPicDimension, ResizeModeEnum.ReduceOnly)
                cropPictureByte = CreateByteArrayFromImage(cropPicture)
                ' Each picture is inserted with the current narrative's ID, the reduced image
                ' bytes and the 128 by 128 thumbnail bytes.
                narrativePictures.Insert(picId, cxNarratives.CurrentID, picUrl, thumbId, newPictureByte, Nothing, Nothing, cropPictureByte, Nothing, False)
            Catch ex As Exception
                ' A file that fails at any step is recorded and the loop continues, so one bad
                ' file does not stop the rest.
                errs.Add(picturePath)
            End Try
        Next
        If errs.Count > 0 Then
            MsgBox("The following files could not be loaded:" & ControlChars.NewLine & ControlChars.NewLine &
                   String.Join(ControlChars.NewLine, errs.ToArray()))
        End If
        'we now need to reload the thumbnail collection
        If errs.Count < paths.Length Then
            'only reload if even if just one NarrativePicture was imported
            cxThumbnails.LoadByID(cxNarratives.CurrentID)
            ' Runs only when at least one file was imported, for example 3 paths with 1 error. The
            ' thumbnails are reloaded and the narrative is then marked selected and saved.
            SelectAndSaveNarrative()
        End If
        Cursor = Cursors.Default
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Public so that code outside the panel can also flag the current branch.
    ''' </summary>
    Public Sub MarkCurrentBranchAsVisited()
        'update the current section, category and component
        'do not update current narrative, as that is marked by the BAT IO
        With cxSections
            With .CurrentRow
                ' OR sets the Visited bit and keeps any other ItemState bits. Each of the three
                ' collections must have a current row.
                .ItemState = .ItemState Or ItemState.Visited
            End With

            ' Each collection is saved as soon as its flag is set.
            .Save()
        End With
        With cxCategories
            With .CurrentRow
                .ItemState = .ItemState Or ItemState.Visited
            End With
            .Save()
        End With
        With cxComponents
            With .CurrentRow
                .ItemState = .ItemState Or ItemState.Visited
            End With
            .Save()
        End With
    End Sub

    Private Sub EditInvoice()
        If Not Inspection.IsInvoice_IDNull Then
            ' The invoice is looked up in the global invoices collection by the inspection's
            ' Invoice_ID. If no row is found, nothing opens.
            Dim invoice = Invoicing.Globals.MainInvoicesCollection.GetRowByID(Inspection.Invoice_ID)
            If invoice IsNot Nothing Then
                InvoiceEditorDialog.Display(invoice, ParentForm)
            End If
        End If
    End Sub

#End Region
End Class

End Namespace
