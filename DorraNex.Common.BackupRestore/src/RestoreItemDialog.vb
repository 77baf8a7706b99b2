Public Class RestoreItemDialog

#Region " Private Structures - ManifestItem "
  ''' <summary>
  ''' One entry of the order file as shown in the list: Key and Name from its manifest row, Index
  ''' its row position in table 0.
  ''' </summary>
  Private Structure ManifestItem
    Public Key As String
    Public Name As String
    Public Index As Integer

    Public Sub New(ByVal vKey As String, ByVal vName As String, ByVal vIndex As Integer)
      Me.Key = vKey
      Me.Name = vName
      Me.Index = vIndex
    End Sub
    Public Overrides Function ToString() As String
      Return Me.Name
    End Function
  End Structure
#End Region

#Region " Private Constants "
  Private Const c_TEMP_FOLDER As String = "DorraNex.Backup"
  Private Const c_TEMP_PACK_PATH As String = "{0}\{1}"

  Private Const c_OUTPUT_TITLE As String = "Choose Backup..." 'common, open
  Private Const c_OUTPUT_FILTER As String = "DorraNex {0} (*.{0}Backup)|*.{0}Backup"
  Private Const c_INTERNAL_EXT As String = "backup"
  Private Const c_EXTERNAL_EXT As String = ".{0}Backup"

  Private Const c_SCHEMA_FILE As String = "{0}.schema"
  Private Const c_ORDER_FILE As String = "{0}.order"
  Private Const c_NEXT_ZIP_FILE As String = "{0}.{1}"

  Private Const c_WINDOW_TITLE As String = "Restore {0}"
  Private Const c_GROUPBOX_TITLE As String = "Choose {0} to Restore:"
  Private Const c_STATUS_MESSAGE As String = "Restoring {0} of {1} from {2} {3}"
  Private Const c_COMPLETE_MESSAGE As String = "Restore Successfully Completed"
  Private Const c_CANCEL_MESSAGE As String = "Back up Canceled by User"
  Private Const c_ERROR_MESSAGE As String = "Unable to Complete Restore"
  Private Const c_ALERT_TITLE As String = "Restore Status" 'common, message boxes

  Private Const c_CONFIM_MESSAGE As String = "{0} {1} already exists. Overwrite existing data?"
  Private Const c_CONFIM_TITLE As String = "Overwrite {0}"

  Private Const c_IVCOLL_KEY As String = "key" 'keep lower case
  Private Const c_IVCOLL_NAME As String = "name"
  Private Const c_NO_FILE_MESSAGE As String = "No back up file selected"
  Private Const c_IDLE_MESSAGE As String = "Please wait"
  Private Const c_INIT_PASS_MESSAGE As String = "Loading back up data..."
  Private Const c_NEXT_PASS_MESSAGE As String = "Loading next {0}..."
  Private Const c_CLEANUP_MESSAGE As String = "Removing temporary data..."
  Private Const c_CLOSE_BUTTON_TEXT As String = "Close"
  Private Const c_CANCEL_BUTTON_TEXT As String = "Cancel"

#End Region

#Region " Private Variables "
  Private m_targetCollection As Objects.IVBaseItemsCollection
  Private m_singleTypeName As String
  Private m_pluralTypeName As String

  Private m_inputFile As System.IO.FileInfo
  Private m_tempFolder As System.IO.DirectoryInfo 'common to all zips

  Private m_manifest As DataSet
  ''' <summary>
  ''' Manifest rows chosen for restore, in order. m_currentIndex walks them up to m_maxIndex.
  ''' </summary>
  Private m_selections As ArrayList

  Private m_maxIndex As Integer
  Private m_currentIndex As Integer
  Private m_isInitPass As Boolean
  ''' <summary>
  ''' Row built for the item being extracted, held until m_restore_Complete adds it.
  ''' </summary>
  Private m_currentRow As DataRow
#End Region

#Region " Public Shared Function Display "
  ''' <summary>
  ''' The constructor is private, so this is the only way to create the dialog. The given collection
  ''' is the one restored into.
  ''' </summary>
  Public Overloads Shared Function Display(ByVal sourceCollection As Objects.IVBaseItemsCollection, _
                                           Optional ByVal ParentForm As Form = Nothing) As DialogResult
    Dim dlg As New RestoreItemDialog(sourceCollection)
    Display = BriroZo.Forms.Display(dlg, ParentForm)
  End Function
#End Region

#Region " Constructor "
  Private Sub New(ByVal sourceCollection As Objects.IVBaseItemsCollection)
    MyBase.New()
    Me.InitializeComponent()
    Me.m_targetCollection = sourceCollection
  End Sub
#End Region

#Region " Private Methods "
  Private WithEvents m_restore As BriroZo.Zip.Restore

  Private Function openArchive() As Boolean
    'Purpose: Retrieve user selected file for restoration.
    'Inputs: None.
    'Returns: True when user selected a file othrwise False.
    Dim isSelected As Boolean = False

    With New OpenFileDialog
      .AddExtension = True
      .CheckPathExists = True
      .CheckFileExists = False
      ' For a type name "Part" the extension is ".PartBackup" and the filter is "DorraNex Part
      ' (*.PartBackup)|*.PartBackup".
      .DefaultExt = String.Format(c_EXTERNAL_EXT, Me.m_singleTypeName)
      .Filter = String.Format(c_OUTPUT_FILTER, Me.m_singleTypeName)
      .FilterIndex = 0
      .Multiselect = False
      .Title = c_OUTPUT_TITLE
      .ValidateNames = True

      If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        Me.m_inputFile = New System.IO.FileInfo(.FileName)

        Me.lblArchive.Text = Me.m_inputFile.Name
        isSelected = True
      End If
    End With

    Return isSelected
  End Function

  Private Sub createTempFolder()
    'Purpose: Ensure temp folder is a fresh new one.
    'Inputs: None.
    'Returns: Nothing.
    'clean out path reference to ensure no trailing slash
    Dim OSTemp As String = System.IO.Path.GetTempPath
    ' Strip the trailing separator because c_TEMP_PACK_PATH adds its own, e.g. "C:\Temp\" becomes
    ' "C:\Temp", giving "C:\Temp\DorraNex.Backup".
    If OSTemp.EndsWith(System.IO.Path.DirectorySeparatorChar) Then
      OSTemp = OSTemp.Remove(OSTemp.Length - 1, 1)
    End If

    Me.m_tempFolder = New System.IO.DirectoryInfo(String.Format(c_TEMP_PACK_PATH, _
                                                         OSTemp, _
                                                         c_TEMP_FOLDER))
    ' The folder name is fixed, so anything left from an earlier run is deleted recursively first.
    If Me.m_tempFolder.Exists Then
      Me.m_tempFolder.Delete(True)
    End If
    Me.m_tempFolder.Create()
  End Sub

  Private Sub extractArchive()
    'Purpose: Extract the archive and initialize the manifest.
    'Inputs: None.
    'Returns: Nothing.
    Me.m_isInitPass = True
    ' m_isInitPass is already True, so the events from this extraction are handled as the archive
    ' pass, which ends in bindManifest.
    Me.m_restore = New BriroZo.Zip.Restore(Me.m_tempFolder, Me.m_inputFile)
    Me.m_restore.StartRestore(False)
  End Sub

  Private Sub bindManifest()
    'Purpose: Initialize form with contents of the order file.
    'Inputs: None.
    'Returns: Nothing.
    Dim vItem As ManifestItem
    Dim vRow As DataRow
    Dim pIndex As Integer


    'Load Schema File
    Dim schemaFileNm As String = String.Format(c_SCHEMA_FILE, Me.m_pluralTypeName)
    Dim schemaFilePath As String = Globals.AppInfo.Dirs.SchemasDir(schemaFileNm, True).FullName

    Me.m_manifest = New DataSet
    ' The columns come from the schema file; the order file is read with IgnoreSchema, so it
    ' supplies rows only.
    Me.m_manifest.ReadXmlSchema(schemaFilePath)

    'Load Order file
    Dim orderFileNm As String = String.Format(c_ORDER_FILE, Me.m_pluralTypeName)
    Dim orderFilePath As String = String.Format(c_TEMP_PACK_PATH, Me.m_tempFolder, orderFileNm)
    Me.m_manifest.ReadXml(orderFilePath, XmlReadMode.IgnoreSchema)

    'Fill the select collection
    For pIndex = 0 To Me.m_manifest.Tables(0).Rows.Count - 1
      vRow = Me.m_manifest.Tables(0).Rows(pIndex)

      vItem = New ManifestItem(vRow.Item(c_IVCOLL_KEY).ToString, _
                               vRow.Item(c_IVCOLL_NAME).ToString, pIndex)

      ' ToString returns Name, so the list shows names. Index keeps the row position used later to
      ' fetch the manifest row.
      Me.lstSelect.Items.Add(vItem)
    Next 'last item
  End Sub

  Private Function createNewOutputRow(ByVal oldRow As DataRow) As String
    'Purpose: Create a new row in the collections temp table.
    'Inputs: old backup row.
    'Returns: new row key value
    Dim pCol As DataColumn

    ' The new row is not added to the table yet. m_restore_Complete adds and saves it once this
    ' item's files are extracted, and only then deletes an existing item of the same name, whose
    ' overwrite the user confirmed in btnRestore_Click.
    Me.m_currentRow = Me.m_targetCollection.DataTable.NewRow
    ' The restored item gets a fresh key from the collection. The backup's own key is used only to
    ' find its zip file.
    Me.m_currentRow.Item(c_IVCOLL_KEY) = Me.m_targetCollection.GetNextAvailKey()
    ' Every manifest column except the key is copied by name, so the target table must have each
    ' of them. The key is matched without regard to case.
    For Each pCol In Me.m_manifest.Tables(0).Columns
      If Not pCol.ColumnName.ToLower = c_IVCOLL_KEY.ToLower Then
        Me.m_currentRow.Item(pCol.ColumnName) = oldRow.Item(pCol.ColumnName)
      End If
    Next

    createNewOutputRow = Me.m_currentRow.Item(c_IVCOLL_KEY).ToString()
  End Function

  Private Sub restoreNextItem()
    'Purpose: Restore contents of zip file then create the new row.
    'Inputs: None.
    'Returns: Nothing.
    If Me.m_currentIndex > Me.m_maxIndex Then Exit Sub

    Dim currentRow As DataRow = CType(Me.m_selections.Item(m_currentIndex), DataRow)
    Dim output_dir As System.IO.DirectoryInfo
    Dim newKey As String
    Dim itemPath As String

    newKey = createNewOutputRow(currentRow)

    Dim currentKey As String = currentRow.Item(c_IVCOLL_KEY).ToString()
    Dim itemFile As String
    ' The item's zip is named by its key in the backup, e.g. key "7" gives "7.backup" in the temp
    ' folder.
    itemFile = String.Format(c_NEXT_ZIP_FILE, currentKey, c_INTERNAL_EXT)
    itemPath = String.Format(c_TEMP_PACK_PATH, Me.m_tempFolder.FullName, itemFile)

    output_dir = Me.m_targetCollection.GetChildItemDir(newKey)
    output_dir.Create()

    ' Reassigning the WithEvents field moves the Update, Complete and Cancel handlers from the
    ' previous Restore to this one.
    Me.m_restore = New BriroZo.Zip.Restore(output_dir, itemPath)
    Me.m_restore.StartRestore(True)
  End Sub

  Private Sub cleanup()
    'Purpose: Reset class state to allow retry or exit.
    'Inputs: None.
    'Returns: Nothing.
    Me.m_currentIndex = -1
    Me.m_maxIndex = -1
    Me.m_inputFile = Nothing
    Me.m_manifest = Nothing
    Me.m_tempFolder = Nothing
  End Sub
#End Region

#Region " Control Event Handlers "
  Private Sub RestoreItemDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Purpose: Initialize form controls
    'Inputs: None.
    'Returns: Nothing.
    Me.m_singleTypeName = Me.m_targetCollection.IVTypeName(Enums.IVTypeNameFormatEnum.ItemName)
    Me.m_pluralTypeName = Me.m_targetCollection.IVTypeName(Enums.IVTypeNameFormatEnum.CollectionName)

    Me.Text = String.Format(c_WINDOW_TITLE, Me.m_singleTypeName)
    Me.grpSelect.Text = String.Format(c_GROUPBOX_TITLE, Me.m_pluralTypeName)

    ' The type names must be set first, since the file dialog builds its filter and extension from
    ' them. The archive is asked for as soon as the form loads.
    Me.btnOpen_Click(Me, System.EventArgs.Empty)
  End Sub

  Private Sub lstSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelect.SelectedIndexChanged
    Me.btnRestore.Enabled = (lstSelect.CheckedIndices.Count > 0)
  End Sub

  Private Sub lstSelect_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstSelect.ItemCheck
    Dim hasChecked As Boolean = (e.NewValue = CheckState.Checked)
    Dim totalChecked As Integer = Me.lstSelect.CheckedIndices.Count

    If totalChecked > 1 Then
      ' ItemCheck is raised before the new state applies, so CheckedIndices still counts the old
      ' state and e.NewValue carries the change. With two or more checked beforehand, one stays
      ' checked after any single change, so this branch always gives True.
      hasChecked = If(Not hasChecked AndAlso totalChecked <= 1, False, True)
    End If

    Me.btnRestore.Enabled = hasChecked
  End Sub

  Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
    'Purpose: Process archive selection and extraction.
    'Inputs: None.
    'Returns: Nothing.
    If openArchive() Then
      'Archive selected and extracted
      Me.lstSelect.Items.Clear()
      createTempFolder()
      extractArchive()
    Else
      'Archive not selected, exit
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End If
  End Sub

  Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
    'Purpose: start restore process.
    'Inputs: None.
    'Returns: Nothing.
    Me.m_isInitPass = False
    Me.m_currentIndex = 0
    Me.m_maxIndex = 0
    Me.m_selections = New ArrayList

    Me.Cursor = Cursors.AppStarting
    Windows.Forms.Application.DoEvents()

    'Loop through checked indexes and get rows from manifest
    Dim vItem As ManifestItem
    Dim pMsg, pCap As String
    For Each vItem In Me.lstSelect.CheckedItems
      ' Each checked item whose name already exists needs a Yes to be included. A No skips only
      ' that item.
      If Me.m_targetCollection.FindIndexByName(vItem.Name) > -1 Then
        pMsg = String.Format(c_CONFIM_MESSAGE, _
                             Me.m_singleTypeName, vItem.Name)
        pCap = String.Format(c_CONFIM_TITLE, _
                             Me.m_singleTypeName)

        If MessageBox.Show(pMsg, pCap, _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
           DialogResult.Yes Then
          ' Rows are taken by the stored manifest index, not by the position in the list.
          Me.m_selections.Add(Me.m_manifest.Tables(0).Rows(vItem.Index))
        End If
      Else
        Me.m_selections.Add(Me.m_manifest.Tables(0).Rows(vItem.Index))
      End If
    Next 'last item

    If Me.m_selections.Count > 0 Then
      Me.m_maxIndex = Me.m_selections.Count - 1
      Me.m_currentIndex = 0
      ' Only the first item starts here. Each following item is started from m_restore_Complete.
      restoreNextItem()
      Me.btnRestore.Enabled = False
      Me.btnCancel.Text = c_CANCEL_BUTTON_TEXT
    End If
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    ' m_restore stays Nothing until an archive has been opened.
    If Me.m_restore IsNot Nothing Then
      Me.m_restore.CancelRestore()
    End If
    Me.btnCancel.Text = c_CLOSE_BUTTON_TEXT
  End Sub
#End Region

#Region " con_RestoreUpdate - Event Handler "
  Private Sub m_restore_Update(ByVal source As Object, ByVal args As BriroZo.Zip.UpdateEventArgs) Handles m_restore.Update
    ' Restore raises its events on its own thread; they are handled on the dialog's, in order.
    ' BeginInvoke, as a Cancel click waits for that thread to end.
    If Me.InvokeRequired Then Me.BeginInvoke(New BriroZo.Zip.UpdateEventHandler(AddressOf m_restore_Update), source, args) : Exit Sub
    'Purpose: Update UI controls to show restore progress.
    'Inputs: None.
    'Returns: Nothing.
    Dim itemName As String = String.Empty

    If Me.m_isInitPass Then
      ' During the archive pass nothing is selected yet, so the archive file name is shown.
      itemName = Me.m_inputFile.Name
    Else
      itemName = CType(Me.m_selections.Item(m_currentIndex), DataRow)(c_IVCOLL_NAME).ToString()
    End If

    Me.lblStatus.Text = String.Format(c_STATUS_MESSAGE, args.FileIndex, args.TotalFiles, Me.m_singleTypeName, itemName)
    ' Maximum is set before Value because ProgressBar rejects a Value above Maximum. E.g. file 3
    ' of 10 for item "Widget" shows "Restoring 3 of 10 from Part Widget".
    Me.progStatus.Maximum = args.TotalFiles
    Me.progStatus.Value = args.FileIndex
  End Sub
#End Region

#Region " con_RestoreComplete - Event Handler "
  Private Sub m_restore_Complete(ByVal source As Object, ByVal args As System.EventArgs) Handles m_restore.Complete
    If Me.InvokeRequired Then Me.BeginInvoke(New BriroZo.Zip.CompleteEventHandler(AddressOf m_restore_Complete), source, args) : Exit Sub
    'Purpose: Handle end of restore.
    'Inputs: None.
    'Returns: Nothing.
    Dim restoredItem As Objects.IVBaseItem
    Dim itemKey As String
    Dim pIdx As Integer

    ' One Complete event ends three kinds of extraction: the archive pass, an item with more to
    ' follow, and the last item. Once an item's files are in place, an existing item of the same
    ' name, whose overwrite the user confirmed, is deleted.
    If Not Me.m_isInitPass Then
      pIdx = Me.m_targetCollection.FindIndexByName(Me.m_currentRow.Item(c_IVCOLL_NAME).ToString)
      If pIdx > -1 Then Me.m_targetCollection.Delete(pIdx)
    End If
    If Me.m_isInitPass Then
      Me.lblStatus.Text = c_IDLE_MESSAGE
      Me.progStatus.Maximum = 0
      Me.progStatus.Value = 0
      bindManifest()
    ElseIf Me.m_currentIndex < Me.m_maxIndex Then
      Me.lblStatus.Text = String.Format(c_NEXT_PASS_MESSAGE, Me.m_singleTypeName)
      Me.progStatus.Maximum = 0
      Me.progStatus.Value = 0
      ' The row is added and saved only after its files are in place. Initialize runs on the
      ' item fetched by its new key before the save, as the save shows the item in its list,
      ' whose views read the folders Initialize makes (a backup holds no empty folder).
      Me.m_targetCollection.DataTable.Rows.Add(Me.m_currentRow)
      itemKey = Me.m_currentRow.Item(c_IVCOLL_KEY).ToString()
      restoredItem = Me.m_targetCollection.Item(itemKey)
      restoredItem.Initialize()
      Me.m_targetCollection.Save()

      ' Advance before starting the next item so that Update shows the name of the item now
      ' extracting.
      Me.m_currentIndex += 1
      restoreNextItem()
    Else
      ' Last item: save it, reset state, report success and close.
      Me.m_targetCollection.DataTable.Rows.Add(Me.m_currentRow)
      itemKey = Me.m_currentRow.Item(c_IVCOLL_KEY).ToString()
      restoredItem = Me.m_targetCollection.Item(itemKey)
      restoredItem.Initialize()
      Me.m_targetCollection.Save()

      Me.lblStatus.Text = c_CLEANUP_MESSAGE
      cleanup()
      Me.lblArchive.Text = c_NO_FILE_MESSAGE
      Me.lstSelect.Items.Clear()
      Me.progStatus.Maximum = 0
      Me.progStatus.Value = 0
      Me.btnRestore.Enabled = True
      Me.Cursor = Cursors.Default
      Windows.Forms.Application.DoEvents()
      MessageBox.Show(c_COMPLETE_MESSAGE, c_ALERT_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
      Me.lblStatus.Text = c_IDLE_MESSAGE

      Me.Close()
    End If
  End Sub
#End Region

#Region " con_RestoreCancel - Event Handler "
  Private Sub m_restore_Cancel(ByVal source As Object, ByVal args As BriroZo.Zip.CancelEventArgs) Handles m_restore.Cancel
    If Me.InvokeRequired Then Me.BeginInvoke(New BriroZo.Zip.CancelEventHandler(AddressOf m_restore_Cancel), source, args) : Exit Sub
    'Purpose: Handle restore abort due to cancel or error.
    'Inputs: None.
    'Returns: Nothing.
    Dim pMsg As String

    cleanup()

    ' Any abort type other than Cancel is reported as an error. The status label shows the detail
    ' from args.Info.
    If args.AbortType = BriroZo.Zip.CancelEventArgs.AbortTypes.Cancel Then
      pMsg = c_CANCEL_MESSAGE
    Else
      pMsg = c_ERROR_MESSAGE
    End If

    Me.lblArchive.Text = String.Empty
    Me.lstSelect.Items.Clear()
    Me.lblStatus.Text = args.Info.Message
    Me.progStatus.Maximum = 0
    Me.progStatus.Value = 0
    Me.btnRestore.Enabled = True
    Me.Cursor = Cursors.Default
    Windows.Forms.Application.DoEvents()
    MessageBox.Show(pMsg, c_ALERT_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)

  End Sub
#End Region

End Class
