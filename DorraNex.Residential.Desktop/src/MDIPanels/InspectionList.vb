' Lists the inspections from the shared main collection in a grid and previews the selected one's
' cover picture. It can also show a news pane and routes menu, toolbar and keyboard commands to
' create, edit, copy, back up, restore and delete inspections. OnLoad binds the grid to the
' collection and applies the stored cover-image and news options; the setters of those two
' properties write back to the options only once the panel reports Loaded. The delete paths also
' remove a linked invoice and, after asking, the matching history row, then reload or save the
' collection. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Namespace MDIPanels
Public Class InspectionList
    Inherits DorraNex.Common.MDIPanels.MDIPanel

    ''' <summary>
    ''' Assigned in OnLoad from Globals.MainInspectionsCollection(); because it is WithEvents, the
    ''' CurrentItemChanged and ListChanged handlers below attach when it is assigned.
    ''' SelectedInspection and every command read the current row through it.
    ''' </summary>
    Private WithEvents Inspections As DAL.InspectionAccess.InspectionsCollection

#Region " Constructor "

    Sub New()
        InitializeComponent()
        ' Hidden at construction; no code here makes it visible again.
        menuResolutions.Visible = False
    End Sub

#End Region

#Region " Base Class Overrides "

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' The marketing menu copies the debug menu's visibility, so this one assignment decides
        ' both.
        mnuDebug.Visible = False
        mnuMarketing.Visible = mnuDebug.Visible

        ' Update check, client uploads and the backup and restore toolbar buttons are enabled only
        ' in Activated security mode; the next three lines copy this flag rather than
        ' re-evaluating it.
        mnuUpdateCheck.Enabled = (Common.Security.SecurityMode = Common.Security.AppSecurityMode.Activated)
        mnuClientUploads.Enabled = mnuUpdateCheck.Enabled
        toolBackup.Enabled = mnuUpdateCheck.Enabled
        toolRestore.Enabled = mnuUpdateCheck.Enabled

        Me.Inspections = Globals.MainInspectionsCollection()
        With InspectionsDataGridView
            ' With auto-generation off, the grid shows only the columns defined in the designer,
            ' not every column of the bound collection.
            .AutoGenerateColumns = False
            .DataSource = Inspections
        End With

        ' Called directly so the cover preview reflects the initial current row before any change
        ' event fires.
        Inspections_CurrentItemChanged(Inspections, EventArgs.Empty)
        ' Applying the saved options goes through the property setters, which also update the
        ' checkbox, toolbar button and layout spans.
        Me.CoverImageVisible = Globals.ProgramOptions.InspectionList.CoverImageVisible
        Me.NewsVisible = Globals.ProgramOptions.InspectionList.NewsVisible
        ' News is fetched here only when the saved option shows the pane.
        If Me.NewsVisible Then Me.LoadNews()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' The check covers a resize that arrives before the designer has created the picture.
        If WelcomePicture IsNot Nothing Then
            ' The picture is shown only above 1000 pixels of client width: 1024 shows it, 1000
            ' hides it.
            WelcomePicture.Visible = (Me.ClientSize.Width > 1000)
        End If
    End Sub

    Protected Overrides Sub OnRefreshData(ByVal e As EventArgs)
        MyBase.OnRefreshData(e)
        With Inspections
            ' Reloading and then moving to the first row means a refresh always leaves the top row
            ' selected, not the row selected before.
            .Load(False)
            .MoveFirst()
        End With
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Reads and moves the collection's current position, which drives the grid selection and the
    ''' cover preview.
    ''' </summary>
    Public Property SelectedInspection() As DAL.InspectionAccess.InspectionsRow
        Get
            Return Inspections.CurrentRow
        End Get
        Set(ByVal value As DAL.InspectionAccess.InspectionsRow)
            ' The row is located in the collection; a row not found gives a negative position and
            ' the current selection is left unchanged.
            Dim recNo = Inspections.GetRowPosition(value)
            If recNo >= 0 Then Inspections.Position = recNo
        End Set
    End Property

    ''' <summary>
    ''' Shows or hides the preview and makes the list span one or two columns so it fills the freed
    ''' space.
    ''' </summary>
    Public Property CoverImageVisible() As Boolean
        Get
            Return CoverPicturePreview.Visible
        End Get
        Set(ByVal value As Boolean)
            If value Then
                CoverPicturePreview.Visible = True
                InspectionListTableLayoutPanel.SetColumnSpan(Me.ListShadowPanel, 1)
            Else
                CoverPicturePreview.Visible = False
                InspectionListTableLayoutPanel.SetColumnSpan(Me.ListShadowPanel, 2)
            End If
            ' Setting Checked raises CheckedChanged, which calls this setter again with the same
            ' value; that pass leaves Checked unchanged, so no further event is raised and the
            ' recursion stops.
            Me.chkShowCoverPicture.Checked = value   'update controls that interact with this property
            ' During OnLoad the stored value is being applied, so it is written back only once
            ' Loaded is true.
            If Me.Loaded Then
                Globals.ProgramOptions.InspectionList.CoverImageVisible = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The toolbar button's text and image name the action a click will perform, not the current
    ''' state.
    ''' </summary>
    Public Property NewsVisible() As Boolean
        Get
            Return Me.NewsGroupBox.Visible
        End Get
        Set(ByVal value As Boolean)
            If value Then
                With Me.toolShowNews
                    .Text = "Hide News"
                    .Image = My.Resources.Resources.Newspaper_X
                End With
                ' When showing, the list shrinks to one row before the news pane appears; when
                ' hiding, the pane goes first and the list then takes both rows, so the two never
                ' share a row.
                Me.MainTableLayoutPanel.SetRowSpan(Me.InspectionListGroup, 1)
                Me.NewsGroupBox.Visible = True
            Else
                With Me.toolShowNews
                    .Text = "Show News"
                    .Image = My.Resources.Resources.Newspaper
                End With
                Me.NewsGroupBox.Visible = False
                Me.MainTableLayoutPanel.SetRowSpan(Me.InspectionListGroup, 2)
            End If
            If Me.Loaded Then
                Globals.ProgramOptions.InspectionList.NewsVisible = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Does nothing at design time, so the designer never navigates.
    ''' </summary>
    Private Sub LoadNews()
        If BriroZo.Utils.Development.IsDesignTime() Then Exit Sub

        'load the latest news
        Dim offlineURL As String = "file:///" & Common.Globals.AppPaths.OfflineFiles(BriroZo.AppConfig.GetAppSetting("NewsURLLocal"), False).FullName.Replace("\", "/")
        NewsBrowser.Navigate(BriroZo.AppConfig.GetAppSetting("NewsURLOnline"), offlineURL, True)
    End Sub

#End Region

#Region " Working Functions "

    Private Sub CreateInspection()
        Dim newInsp = Globals.CreateInspection()
        ' Nothing means no inspection was created. The editor opens only after the info dialog
        ' returns OK, on the row the list holds after the dialog's reload.
        If newInsp IsNot Nothing Then
            If Residential.Forms.InspectionForms.InspectionInfoDialog.Display(newInsp, Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OKCancel, My.Forms.MainForm) = DialogResult.OK Then
                EditInspection(SelectedInspection)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs a current ID; the list is reloaded after the dialog whatever it returned.
    ''' </summary>
    Private Sub CopyInspection()
        If Not Inspections.CurrentID.HasValue Then Exit Sub
        Forms.InspectionForms.CopyInspectionDialog.Prompt(Inspections.CurrentRow, Nothing)
        Inspections.Load(False)  'to update the list
    End Sub

    ''' <summary>
    ''' Backs up the current row; only on success is deletion offered, with No as the default
    ''' button, and DeleteInspection then asks for its own confirmation.
    ''' </summary>
    Private Sub BackupInspection()
        If Not Inspections.CurrentID.HasValue Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' The wait cursor set above is restored at the end on both the success and failure paths.
        If Forms.InspectionForms.InspectionsBackupRestoreDialog.BackupInspection(Inspections.CurrentRow) = True Then
            If MessageBox.Show( _
                    String.Format("Inspection '{0}' was backed up successfully.{1}Do you want to delete it?", _
                    Inspections.CurrentRow.Name, vbNewLine), _
                    "Backup Successful", _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Exclamation, _
                    MessageBoxDefaultButton.Button2, _
                    MessageBoxOptions.DefaultDesktopOnly, _
                    False) = Windows.Forms.DialogResult.Yes Then
                DeleteInspection()
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The dialog returns the rows it backed up; Nothing or an empty array ends without any
    ''' message.
    ''' </summary>
    Private Sub BackupInspections()
        Me.Cursor = Cursors.WaitCursor
        Dim backedupInspections = Forms.InspectionForms.InspectionsBackupRestoreDialog.Display()
        Me.Cursor = Cursors.Default

        If backedupInspections Is Nothing Then Exit Sub
        Dim msg As String
        ' The wording depends on the count: one row is named, e.g. a single row called Smith gives
        ' "Inspection 'Smith' was backed up successfully", while two or more get the plural text.
        Select Case backedupInspections.Length
            Case 0
                Exit Sub
            Case 1
                msg = String.Format("Inspection '{0}' was backed up successfully.{1}Do you want to delete it?", _
                    backedupInspections(0).Name, vbNewLine)
            Case Else
                msg = String.Format("Inspections were backed up successfully.{0}Do you want to delete them?", _
                    vbNewLine)
        End Select

        ' Repaints the panel after the dialog closes, before the modal message box appears.
        Me.Refresh()
        If MessageBox.Show(msg, _
                "Backup Successful", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button2, _
                MessageBoxOptions.DefaultDesktopOnly, _
                False) = Windows.Forms.DialogResult.Yes Then
            ' History deletion is asked about only after the user agrees to delete the
            ' inspections, and the single answer applies to every row passed on.
            Dim deleteHistory As Boolean = False
            If MessageBox.Show("Do you want to delete these inspections from the History also?", _
                    "Delete from History", _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Exclamation, _
                    MessageBoxDefaultButton.Button2, _
                    MessageBoxOptions.DefaultDesktopOnly, _
                    False) = Windows.Forms.DialogResult.Yes Then
                'delete inspection from History
                deleteHistory = True
            End If
            DeleteInspections(backedupInspections, deleteHistory)
        End If
    End Sub

    ''' <summary>
    ''' Single-row restore: multi-select is turned off in the restore dialog.
    ''' </summary>
    Private Sub RestoreInspection()
        RestoreInspections(False)
    End Sub

    Private Sub RestoreInspections(Optional ByVal allowMultiSelect As Boolean = True)
        Forms.InspectionForms.InspectionsBackupRestoreDialog.RestoreInspections(allowMultiSelect)
        ' After a restore both the inspections and the main invoices collections are reloaded, and
        ' with True rather than the False used elsewhere in this panel.
        Inspections.Load(True)
        Common.Invoicing.Globals.MainInvoicesCollection.Load(True)
    End Sub

    ''' <summary>
    ''' The history ID and invoice ID are read before the delete, because the current row is gone
    ''' afterwards.
    ''' </summary>
    Private Sub DeleteInspection()
        If Inspections.CurrentRow Is Nothing Then Exit Sub

        'check for a matching row in History
        Dim histTable As New Common.History.DAL.InspectionHistoryCollection(True)
        ' History rows are matched by inspection ID in a freshly created history collection.
        Dim histID As Integer? = histTable.FindByInspectionID(CInt(Inspections.CurrentID))
        Dim invID As Integer? = Nothing
        If Not Inspections.CurrentRow.IsInvoice_IDNull Then
            invID = Inspections.CurrentRow.Invoice_ID
        End If

        ' Invoice and history work happen only when SimpleDelete returns OK; any other result
        ' leaves everything as it was.
        If Common.Globals.SimpleDelete(Inspections, BriroZo.Enums.DeleteTypeEnum.ItemByAction, "Name") = DialogResult.OK Then
            If invID IsNot Nothing Then
                ' A failing invoice delete is ignored so the history step still runs.
                Try
                    DeleteInvoice(invID)
                Catch
                End Try
            End If
            If histID IsNot Nothing Then
                If MessageBox.Show("Delete this inspection from the History also?", _
                        "Confirm History Delete", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Exclamation, _
                        MessageBoxDefaultButton.Button2, _
                        MessageBoxOptions.DefaultDesktopOnly, _
                        False) = Windows.Forms.DialogResult.Yes Then
                    ' A failing history delete is reported but the list is still reloaded.
                    Try
                        Call histTable.Delete(histID)
                    Catch ex As Exception
                        MsgBox(String.Format("Deleting from History failed. {0}Error: {1}", vbNewLine, ex.Message), MsgBoxStyle.Exclamation, "ERROR deleting History")
                    End Try
                End If
            End If
            Inspections.Load(False)
        End If

    End Sub

    ''' <summary>
    ''' Used after a multi-row backup; an empty array returns before the cursor changes.
    ''' </summary>
    Private Sub DeleteInspections(ByVal inspRows() As DAL.InspectionAccess.InspectionsRow, ByVal deleteHistory As Boolean)
        If inspRows.Length = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' Pumps messages so the wait cursor appears before the loop starts.
        Application.DoEvents()

        'check for a matching row in History
        Dim histTable As New Common.History.DAL.InspectionHistoryCollection(True)
        Dim histID As Integer?
        Dim invID As Integer? = Nothing

        For Each inspRow In inspRows
            ' Each passed row is matched to this collection by Name; a name no longer present is
            ' skipped.
            If Inspections.FindRow("Name", inspRow.Name) Is Nothing Then Continue For

            'get ID's to delete
            histID = histTable.FindByInspectionID(inspRow.ID)
            ' Reset on each pass so the previous row's invoice ID is never deleted again.
            invID = Nothing
            If Not inspRow.IsInvoice_IDNull Then invID = inspRow.Invoice_ID

            'delete inspection and invoice
            Inspections.FindRow("Name", inspRow.Name).Delete()
            If invID IsNot Nothing Then
                Try
                    DeleteInvoice(invID)
                Catch
                End Try
            End If

            'delete History row if needed
            If deleteHistory AndAlso histID IsNot Nothing Then
                Try
                    histTable.Delete(histID)
                Catch ex As Exception
                    MsgBox(String.Format("Deleting from History failed. {0}Error: {1}", vbNewLine, ex.Message), MsgBoxStyle.Exclamation, "ERROR deleting History")
                End Try
            End If
        Next

        With Inspections
            ' All row deletions are saved once after the loop, then the bindings are reset so the
            ' grid redraws.
            .Save()
            .ResetBindings()
        End With
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    Private Sub BackupSystem()
        ' Nothing means the filename prompt was cancelled.
        Dim bkupFilename = Common.IO.PromptForBackupFilename("R5", Common.IO.BackupType.SystemFiles, "Files")
        If bkupFilename Is Nothing Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' Export must run before the save so the file holds the current system data; the success
        ' message follows once both calls return.
        With New Transport.TransportDesktop
            .ExportSystemTypes()
            .SaveSystemTypesToFile(bkupFilename)
        End With
        MsgBox(String.Format("System Files backed up successfully."), _
            MsgBoxStyle.Information, "Backup Successful")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RestoreSystem()
        Dim bkupFilenames() = Common.IO.PromptForRestoreFilenames("R5", Common.IO.BackupType.SystemFiles, False)
        ' An empty array means no file was chosen; only the first chosen file is passed to the
        ' restore dialog.
        If bkupFilenames.Length = 0 Then Exit Sub

        If Transport.SelectRestoresDialog.Display(Common.Transport.ImportTypeEnum.SystemFiles, bkupFilenames(0), False) = Windows.Forms.DialogResult.OK Then
            MsgBox(String.Format("Restore System Files Successful!"), MsgBoxStyle.Information, "Restore Successful")
        End If
    End Sub

    Private Sub ImportRealtors()
        ' After the import dialog closes, the contact selector opens on the parent form;
        ' ImportRealtors4 follows the same pattern with its own import dialog.
        R3Imports.SelectRealtorsDialog.Display()
        BriroZo.Utils.UI.Forms.Display(New Common.Forms.ContactSelectorDialog(Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OKCancel), Me.ParentForm)
    End Sub

    Private Sub ImportRealtors4()
        R4Imports.R4SelectRealtorsDialog.Display()
        BriroZo.Utils.UI.Forms.Display(New Common.Forms.ContactSelectorDialog(Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OKCancel), Me.ParentForm)
    End Sub

    Private Sub ExportContacts()
        Dim contactsAdapter As New Common.DAL.ContactsAccessTableAdapters.ContactsTableAdapter
        ' The whole contacts table is loaded through the adapter and passed with two column lists:
        ' ID, VirtualColumnsXML and PhotoData in the first, Notes in the second.
        Dim contactsTbl As Common.DAL.ContactsAccess.ContactsDataTable = contactsAdapter.GetData
        Common.SelectExportOptions.Display(contactsTbl, _
                New String() {"ID", "VirtualColumnsXML", "PhotoData"}, _
                New String() {"Notes"})
    End Sub

#End Region

#Region " Event Handlers "

    '*** Menu Handler ***
    Private Sub MenuHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintInspection.Click, mnuExit.Click, mnuCompanyInfo.Click, mnuViewManual.Click, _
            mnuProgramOptions.Click, mnuAbout.Click, mnuActivation.Click, mnuTechSupport.Click, mnuUpdateCheck.Click, mnuContacts.Click, mnuMasterLineItems.Click, _
            mnuGoToMeeting.Click, mnuChatRoom.Click, mnuEvbenorWebsite.Click, mnuFieldCheckSheet.Click, mnuViewFAQ.Click, mnuImportRealtors3.Click, mnuMarketing.Click, _
            mnuImportRealtors4.Click, mnuConfigureDynamicMenu.Click, mnuClientUploads.Click, mnuBackupInspections.Click, mnuBackupSystemFiles.Click, _
            mnuRestoreInspections.Click, mnuRestoreSystemFiles.Click, mnuEmailTechSupport.Click, mnuItemExportContacts.Click


        ' Select Case True with Is compares the sender by reference; the first matching case wins
        ' and an unlisted sender does nothing.
        Select Case True
            Case sender Is mnuPrintInspection
                AppCommands.PrintInspection(Me.SelectedInspection, False)

            Case sender Is mnuFieldCheckSheet
                Common.Globals.OpenWithRegisteredApp(Common.Globals.AppPaths.SettingsFiles(My.Resources.Resources.FieldCheckSheetsFile, False))

            Case sender Is mnuExit
                Common.Globals.ExitApp()

            Case sender Is mnuCompanyInfo
                Common.Globals.EditCompanyInfo(Common.Security.InspectorCount)

            Case sender Is mnuActivation
                Common.Forms.ActivationDialog.Display(Me.ParentForm)

            Case sender Is mnuTechSupport
                ShowTechSupportUpload()

            Case sender Is mnuUpdateCheck
                CheckForProductUpdates(True)

            Case sender Is mnuGoToMeeting
                Common.Forms.GoToMeetingDialog.Prompt(Me.ParentForm)

            Case sender Is mnuClientUploads
                ShowClientUploadManager()

            Case sender Is mnuChatRoom
                ShowChatRoom()

            Case sender Is mnuEvbenorWebsite
                ShowProgramWebsite()

            Case sender Is mnuContacts
                BriroZo.Utils.UI.Forms.Display(New Common.Forms.ContactSelectorDialog(Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OKCancel), Me.ParentForm)

            Case sender Is mnuItemExportContacts
                ExportContacts()

            Case sender Is mnuMasterLineItems
                Common.Invoicing.Forms.MasterInvoiceLineItemManagerDialog.Display(Me.ParentForm)

            Case sender Is mnuMarketing
                Common.Forms.ContactMarketingDialog.Display(Me.ParentForm)

            Case sender Is mnuImportRealtors3
                ImportRealtors()

            Case sender Is mnuImportRealtors4
                ImportRealtors4()

            Case sender Is mnuProgramOptions
                ' Program options route to the not-yet-active notice.
                BriroZo.Utils.Development.NotYetActive(Nothing)

            Case sender Is mnuBackupInspections
                BackupInspections()

            Case sender Is mnuRestoreInspections
                RestoreInspections(True)

            Case sender Is mnuConfigureDynamicMenu
                Call BriroZo.DynamicMenus.DynamicMenuEditorDialog.Display("User", Nothing)

            Case sender Is mnuBackupSystemFiles
                BackupSystem()

            Case sender Is mnuRestoreSystemFiles
                RestoreSystem()

            Case sender Is mnuViewManual
                Common.Globals.OpenWithRegisteredApp(Common.Globals.AppPaths.SettingsFiles(My.Resources.Resources.UsersManualFile, False))

            Case sender Is mnuViewFAQ
                Common.Globals.OpenWithRegisteredApp(Common.Globals.AppPaths.SettingsFiles(My.Resources.Resources.UsersFAQFile, False))

            Case sender Is mnuEmailTechSupport
                Common.Globals.EmailTechSupport()

            Case sender Is mnuAbout
                ShowAbout()

        End Select

    End Sub

    '*** Inspection List Toolbar Handler ***
    Private Sub InspectionListToolStripHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles InspectionListToolStrip.ItemClicked
        ' Only New works without a selection; every other button needs a selected inspection, and
        ' with none only Restore still acts.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        With e.ClickedItem
            If .Equals(toolNew) Then
                CreateInspection()

            Else
                If SelectedInspection IsNot Nothing Then
                    Select Case True
                        Case .Equals(toolOpen)
                            EditInspection(SelectedInspection)

                        Case .Equals(toolRename)
                            Common.Globals.SimpleEdit(Inspections, "Name")

                        Case .Equals(toolGeneralInfo)
                            Residential.Forms.InspectionForms.InspectionInfoDialog.Display(SelectedInspection, Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OKCancel, Me.ParentForm)

                        Case .Equals(toolDelete)
                            DeleteInspection()

                        Case .Equals(toolPrint)
                            PrintInspection(SelectedInspection, False)

                        Case .Equals(toolCopy)
                            CopyInspection()

                        Case .Equals(toolBackup)
                            BackupInspection()

                        Case .Equals(toolRestore)
                            RestoreInspection()

                        Case .Equals(toolMap)
                            MapLocation(SelectedInspection)

                        Case .Equals(toolDirections)
                            ShowDirections(SelectedInspection)

                        Case .Equals(toolStatus)
                            EditStatus(SelectedInspection)

                        ' The cursor is restored before the notice so the message box is not shown
                        ' under a wait cursor.
                        Case Else
                            Me.Cursor = Cursors.Default
                            Application.DoEvents()
                            BriroZo.Utils.Development.NotYetActive(Nothing)
                    End Select
                Else
                    Select Case True
                        Case .Equals(toolRestore)
                            RestoreInspection()

                        Case Else
                            ' Clears UseWaitCursor only; the Cursor property is reset after the
                            ' With block.
                            Me.UseWaitCursor = False
                    End Select
                End If

            End If
        End With
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    '*** Bottom Toolbar Handler ***
    Private Sub BottomToolStripHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BottomToolStrip.ItemClicked
        ' None of these buttons needs a selected inspection.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        With e.ClickedItem
            Select Case True
                Case .Equals(toolCompanyInfo)
                    Common.Globals.EditCompanyInfo(Common.Security.InspectorCount)

                Case .Equals(toolLibraryEditor)
                    ShowLibraryEditor()

                Case .Equals(toolWebBrowser)
                    ' Web browser and history each replace the active panel with a new instance.
                    Me.ParentForm.ActiveMDIPanel = New Common.MDIPanels.BrowserPanel

                Case .Equals(toolShowNews)
                    Me.NewsVisible = Not (Me.NewsVisible)

                Case .Equals(toolInspectionHistory)
                    Me.ParentForm.ActiveMDIPanel = New History.MDIPanels.InspectionHistory

                Case Else
                    Me.Cursor = Cursors.Default
                    Application.DoEvents()
                    BriroZo.Utils.Development.NotYetActive(Nothing)
            End Select
        End With
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    '*** Inspection List Event Handlers ***
    Private Sub InspectionsDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles InspectionsDataGridView.CellDoubleClick
        ' RowIndex is -1 for the column header row, so double-clicking a header does not open the
        ' editor.
        If e.RowIndex >= 0 Then
            EditInspection(Me.SelectedInspection)
        End If
    End Sub

    Private Sub InspectionsDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InspectionsDataGridView.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        ' Marked handled up front so the grid skips its default action for the listed keys, such
        ' as Enter moving to the next row; Case Else sets it back for every other key.
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.L
                If e.Control Then
                    Me.ParentForm.ActiveMDIPanel = New MDIPanels.LibraryEditor
                End If

            Case Keys.N
                If e.Control Then
                    CreateInspection()
                End If

            Case Keys.F2
                Common.Globals.SimpleEdit(Inspections, "Name")

            Case Keys.Delete
                DeleteInspection()

            ' Ctrl+Enter opens the general info dialog; Enter alone opens the editor.
            Case Keys.Enter, Keys.Return
                If e.Control Then
                    Residential.Forms.InspectionForms.InspectionInfoDialog.Display(SelectedInspection, Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OKCancel, Me.ParentForm)
                Else
                    EditInspection(SelectedInspection)
                End If

            Case Else
                e.Handled = False
        End Select
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Handles both the collection's current-item change and the grid selection, so the preview
    ''' follows either one; and its list changes, as Mono's BindingSource raises no current-item
    ''' change for an edited row (a cover set in the editor) once the position has moved.
    ''' </summary>
    Private Sub Inspections_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Inspections.CurrentItemChanged, Inspections.ListChanged, InspectionsDataGridView.SelectionChanged
        ' The preview receives the row's name, formatted address and cover image; with no current
        ' row it switches to its nothing-selected state instead.
        With SelectedInspection
            If SelectedInspection Is Nothing Then
                CoverPicturePreview.NothingSelected = True
            Else
                CoverPicturePreview.NothingSelected = False 'because the initial value is nothing and this may be called before window has been initialized with Loaded()
                CoverPicturePreview.Set(.Name, _
                    .InspectionAddress.Format, _
                    .CoverImage)
            End If
        End With
    End Sub

    '*** Cover Picture Preview ***
    Private Sub chkPreviewCoverImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowCoverPicture.CheckedChanged
        ' The sender is the cover-picture checkbox named in the Handles clause.
        Dim chk As CheckBox = sender
        CoverImageVisible = chk.Checked
    End Sub

    ''' <summary>
    ''' Shared by the select and replace requests: prompts with a .jpg default and repeats until a
    ''' readable image is chosen or the prompt is cancelled.
    ''' </summary>
    Private Sub SelectCoverPictureHandler(ByVal sender As Object, ByVal e As EventArgs) Handles CoverPicturePreview.RequestSelectPicture, CoverPicturePreview.RequestReplacePicture
        Dim imgName As String
ReplaceNonDicomImage:
        imgName = BriroZo.Utils.CommonDialogs.PromptForImageFile("Select Cover Picture", Nothing, ".jpg")
        If imgName Is Nothing Then Exit Sub
        Dim img As Image
        Try
            ' The file is read into memory, so it is not held open while the image exists.
            img = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(imgName)))
        Catch
            MsgBox("The selected file doesn't appear to be a valid image file." & vbNewLine & "Please try again.", MsgBoxStyle.Exclamation, "Invalid Image File")
            ' Jumps back to the prompt after an invalid file; a cancel there leaves the handler
            ' without changing the row.
            GoTo ReplaceNonDicomImage
        End Try
        ' Assigning the image and then saving the row stores the cover in the data.
        SelectedInspection.CoverImage = img
        Common.DAL.Collections.IVCollectionBase.SaveItem(SelectedInspection)
    End Sub

    ''' <summary>
    ''' Clearing uses the same save path as selecting, with the cover set to Nothing.
    ''' </summary>
    Private Sub RemoveCoverPictureHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoverPicturePreview.RequestRemovePicture
        SelectedInspection.CoverImage = Nothing
        Common.DAL.Collections.IVCollectionBase.SaveItem(SelectedInspection)
    End Sub

    '*** News Readers ***
    Private Sub NewNewsTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewNewsTimer.Tick
        ' A Static local keeps its value between ticks, so each tick swaps the news button between
        ' its two images and the button flashes.
        Static toggle As Boolean = False

        toggle = Not (toggle)
        Me.toolShowNews.Image = IIf(toggle, My.Resources.Resources.Newspaper, My.Resources.Resources.Newspaper_X)
    End Sub


#End Region
End Class
End Namespace
