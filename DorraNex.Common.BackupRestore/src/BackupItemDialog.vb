Imports System.IO
Imports System.Xml

Imports DorraNex.Common

Imports BriroZo.Zip
Imports BriroZo.Controls

#Region " BackupItemDialog "
''' <summary>
''' Allows the user to select one or more library items to be backed up.
''' The dialog defers to the library-item to perform the actual backup. 
''' </summary>
Public Class BackupItemDialog

#Region " Class Member Declarations "
	Private Const c_PACKET_SIZE As Integer = 500

	Private Const c_TEMP_FOLDER As String = "DorraNex.Backup"
	''' <summary>
	''' Output string template for zip-file directive
	''' </summary>
	Private Const c_TEMP_PACK_PATH As String = "{0}\{1}"

	''' <summary>
	''' Title string for dialog to select output file
	''' </summary>
	Private Const c_OUTPUT_TITLE As String = "Choose Backup..."
	''' <summary>
	''' File filter template for dialog to select output file
	''' </summary>
	Private Const c_OUTPUT_FILTER As String = "DorraNex {0} (*.{0}Backup)|*.{0}Backup"

	Private Const c_INTERNAL_EXT As String = "backup"

	''' <summary>
	''' Default extension template for the output file.
	''' </summary>
	Private Const c_EXTERNAL_EXT As String = ".{0}Backup"

	''' <summary>
	''' The external schema file template.  Format this string with the
	''' appropriate collection type-name before using.
	''' </summary>
	''' <remarks>
	''' The result of formatting this string is passed to the Directory object
	''' to retrieve the schema path.
	''' </remarks>
	Private Const c_SCHEMA_FILE As String = "{0}.schema"
	''' <summary>
	''' Template string for creating the ordering 
	''' manifest file inside the temporary directory.
	''' </summary>
	Private Const c_ORDER_FILE As String = "{0}\{1}.order"

	''' <summary>
	''' Template string for creating the archive of the next
	''' item inside the temporary directory.
	''' </summary>
	Private Const c_NEXT_ZIP_FILE As String = "{0}\{1}.{2}"

	''' <summary>
	''' Dialog title bar template. Format me with the appropriate type name.
	''' </summary>
	Private Const c_WINDOW_TITLE As String = "Backup {0}"
	''' <summary>
	''' Group box title template. Format me with the appropriate type name.
	''' </summary>
	Private Const c_GROUPBOX_TITLE As String = "Choose {0} to Backup:"

	''' <summary>
	''' Template for displaying the working status label.
	''' </summary>
	Private Const c_STATUS_MESSAGE As String = "Backing up {0} of {1} from {2} {3}"

	' This is called when backup is completed.
	Private Const c_COMPLETE_MESSAGE As String = "Backup Successfully Completed"
	' This is called when user selects "cancel"
	Private Const c_CANCEL_MESSAGE As String = "Backup Canceled by User"
	' This is called when an unforseen event prevents backup
	Private Const c_ERROR_MESSAGE As String = "Unable to Complete Back up"
	'This is called in the MsgBox title bar when the work is done.
	Private Const c_ALERT_TITLE As String = "Backup Status"
	'This is called in the status body when we're done an nothing is happening.
	Private Const c_IDLE_MESSAGE As String = "Please wait"

	' Column indicies for IVCollection.GetDisplayTable
	Private Const c_IVCOLL_KEY As String = "key"
	Private Const c_IVCOLL_NAME As String = "name"

	Private Const c_NEXT_PASS_MESSAGE As String = "Loading next {0}..."
	Private Const c_LAST_PASS_MESSAGE As String = "Building master archive..."
	Private Const c_CLEANUP_MESSAGE As String = "Removing temporary data..."

	Private Const c_CLOSE_BUTTON_TEXT As String = "Close"
	Private Const c_CANCEL_BUTTON_TEXT As String = "Cancel"
#End Region


#Region "Construction/Dipose/Destruction"
	Private Sub New(ByVal sourceCollection As DorraNex.Common.Objects.IVBaseItemsCollection, ByVal SelectedKey As String)
		Me.New(sourceCollection)
		With ItemsCheckedList
		End With
	End Sub

	Private Sub New(ByVal sourceCollection As DorraNex.Common.Objects.IVBaseItemsCollection)
		InitializeComponent()

		Me.SourceCollection = sourceCollection
		Me.SingleTypeName = sourceCollection.IVTypeName(Common.Enums.IVTypeNameFormatEnum.SingleLCase)
		Me.PluralTypeName = sourceCollection.IVTypeName(Common.Enums.IVTypeNameFormatEnum.PluralLCase)
	End Sub

	Protected Overrides Sub OnLoad(ByVal e As EventArgs)
		Me.Text = String.Format(c_WINDOW_TITLE, PluralTypeName)
		grpSelect.Text = String.Format(c_GROUPBOX_TITLE, PluralTypeName)

		Dim i As Common.Objects.IVBaseItem
		For Each i In SourceCollection
			ItemsCheckedList.Items.Add(i)
		Next
	End Sub

	Public Shared Function Display(ByVal sourceCollection As DorraNex.Common.Objects.IVBaseItemsCollection, ByVal SelectedKey As String, Optional ByVal ParentForm As System.Windows.Forms.Form = Nothing) As System.Windows.Forms.DialogResult
		Dim dlg As New BackupItemDialog(sourceCollection)

		Return BriroZo.Forms.Display(dlg, ParentForm)
	End Function

#End Region


#Region " Register Backup Events "
	''' <summary>
	''' Because this is WithEvents, assigning a new Backup moves the handlers to it. Only the
	''' current run's events are handled.
	''' </summary>
	Private WithEvents m_backup As Backup

	Private Sub createTempFolder()
		Dim TempFolderName As String = System.IO.Path.GetTempPath

		' Remove any trailing backslash
		If TempFolderName.EndsWith(Path.DirectorySeparatorChar) Then TempFolderName = TempFolderName.Remove(TempFolderName.Length - 1, 1)

		' Now, add our own
		Me.m_tempFolder = New DirectoryInfo(String.Format(c_TEMP_PACK_PATH, TempFolderName, c_TEMP_FOLDER))

		' The folder is emptied recursively so that files left from an earlier run cannot end
		' up in the master archive.
		If Me.m_tempFolder.Exists Then Me.m_tempFolder.Delete(True)

		Me.m_tempFolder.Create()
	End Sub

	Private Sub createManifest()
		Dim schemaFileName As String
		' For plural name "widgets" this loads "widgets.schema" from SchemasDir.
		schemaFileName = Globals.AppInfo().Dirs.SchemasDir(String.Format(c_SCHEMA_FILE, Me.PluralTypeName), True).FullName

		Me.m_manifest = New System.Data.DataSet
		Me.m_manifest.ReadXmlSchema(schemaFileName)
	End Sub

	' Add one item record to the manifest for each processed item.
	Private Sub addItemToManifest()
		Dim ItemKey As String = Me.m_selectedKeys(Me.m_currentIndex)
		Dim manifestRow() As Object = Me.SourceCollection.Item(ItemKey).DataRow.ItemArray

		' Rows.Add places values by position, so the schema's first table must list columns in
		' the same order as the item's DataRow.
		Me.m_manifest.Tables(0).Rows.Add(manifestRow)
		' The index moves on only after an item's archive completes, so manifest rows follow
		' the same order as m_selectedKeys. Until then it points at the item in progress,
		' which Update relies on.
		Me.m_currentIndex += 1
	End Sub

	' This is the heart of the backup routine.
	Private Sub backupNextItem()
		' Be sure that everything we need is here before continuing.
		If Me.m_currentIndex > Me.m_maxIndex Then Exit Sub

		' Ok, now we can get the item:
		Dim ItemKey As String = Me.m_selectedKeys(Me.m_currentIndex)
		' For item key "K1" this gives "<temp>\DorraNex.Backup\K1.backup".
		Dim targetFileName As String = String.Format(c_NEXT_ZIP_FILE, Me.m_tempFolder.FullName, ItemKey, c_INTERNAL_EXT)

		Me.m_backup = New Backup(Me.SourceCollection.Item(ItemKey).Directory, targetFileName)
		' Per-item runs use c_PACKET_SIZE, while the master run passes 0.
		Me.m_backup.StartBackup(c_PACKET_SIZE)
	End Sub

	Private Sub backupMaster()
		' This is set before StartBackup so that the Update and Complete events from the
		' master run take the final-pass branches.
		Me.m_isFinalPass = True
		' For plural name "widgets" this gives "<temp>\DorraNex.Backup\widgets.order". The
		' schema is omitted because it is read from SchemasDir.
		Dim orderFileName As String = String.Format(c_ORDER_FILE, Me.m_tempFolder.FullName, Me.PluralTypeName)
		Me.m_manifest.WriteXml(orderFileName, XmlWriteMode.IgnoreSchema)
		' The master archive packs the entire temp folder, including every per-item archive.
		' The order file must therefore be written first.
		Me.m_backup = New Backup(Me.m_tempFolder, Me.m_outputFile)
		Me.m_backup.StartBackup(0)
	End Sub

	''' <summary>
	''' This resets in-memory state only. Indices return to -1 and m_backup is released, so a
	''' later Cancel click calls nothing.
	''' </summary>
	Private Sub cleanup()
		Me.m_selectedKeys = New String() {}
		Me.m_isFinalPass = False
		Me.m_currentIndex = -1
		Me.m_maxIndex = -1
		Me.m_outputFile = Nothing
		Me.m_manifest = Nothing
		Me.m_tempFolder = Nothing
		Me.m_backup = Nothing
	End Sub
#End Region


#Region " Backup private data "

	Private m_outputFile As System.IO.FileInfo
	Private m_tempFolder As System.IO.DirectoryInfo
	Private m_manifest As System.Data.DataSet

	Private m_selectedKeys() As String = {}
	Private m_currentIndex As Integer
	Private m_maxIndex As Integer
	Private m_isFinalPass As Boolean
	Private ReadOnly SourceCollection As DorraNex.Common.Objects.IVBaseItemsCollection 'collection of all items
	Private ReadOnly SingleTypeName As String
	Private ReadOnly PluralTypeName As String
#End Region


	Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
		Me.m_currentIndex = 0
		Me.m_maxIndex = ItemsCheckedList.CheckedIndices.Count - 1
		ReDim Me.m_selectedKeys(m_maxIndex)

		Dim i As Integer
		For i = 0 To Me.m_maxIndex
			' Checked indices map straight onto collection indices. This holds because OnLoad
			' adds the items in the collection's enumeration order.
			Me.m_selectedKeys(i) = SourceCollection.Item(ItemsCheckedList.CheckedIndices(i)).Key
		Next


		' The user chooses the output file before any temporary data is created. Cancelling
		' the save dialog leaves nothing on disk.
		If Me.createOutputFile = True Then
			Me.Cursor = Cursors.AppStarting
			Me.createTempFolder()
			Me.createManifest()
			Me.m_isFinalPass = False
			Me.backupNextItem()
			Me.btnBackup.Enabled = False
			Me.btnCancel.Text = c_CANCEL_BUTTON_TEXT
		End If
	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		' Before any run has started there is nothing to cancel, and only the button text
		' changes.
		If Not Me.m_backup Is Nothing Then Me.m_backup.CancelBackup()
		Me.btnCancel.Text = c_CLOSE_BUTTON_TEXT
	End Sub

	Private Sub ItemsCheckedList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsCheckedList.SelectedIndexChanged
		Me.btnBackup.Enabled = (ItemsCheckedList.CheckedIndices.Count > 0) AndAlso Me.m_backup Is Nothing
	End Sub

	Private Sub ItemsCheckedList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ItemsCheckedList.ItemCheck
		Dim itemBeingAdded As Boolean = (e.NewValue = CheckState.Checked)
		Dim currentCheckedCount As Integer = ItemsCheckedList.CheckedIndices.Count
		Dim canBackup As Boolean

		' ItemCheck fires before CheckedIndices changes, so the count is the state before this
		' click. If one item is checked and gets unchecked, the count is 1 and the button is
		' disabled; if two are checked and one is unchecked, the count is 2 and it stays
		' enabled.
		If currentCheckedCount > 1 Then
			canBackup = itemBeingAdded OrElse currentCheckedCount > 1
		Else
			canBackup = itemBeingAdded
		End If

		Me.btnBackup.Enabled = (canBackup) AndAlso Me.m_backup Is Nothing
	End Sub

	Private Function createOutputFile() As Boolean
		createOutputFile = False

		Dim outputDialog As New SaveFileDialog
		With outputDialog
			.AddExtension = True
			.CheckPathExists = True
			.CheckFileExists = False
			' For singular name "widget" this gives ".widgetBackup" and the filter "DorraNex
			' widget (*.widgetBackup)|*.widgetBackup".
			.DefaultExt = String.Format(c_EXTERNAL_EXT, Me.SingleTypeName)
			.Filter = String.Format(c_OUTPUT_FILTER, Me.SingleTypeName)
			.FilterIndex = 0
			.OverwritePrompt = True
			.Title = c_OUTPUT_TITLE
			.ValidateNames = True
		End With

		If outputDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
			Me.m_outputFile = New System.IO.FileInfo(outputDialog.FileName)

			' The existing file is deleted only after the overwrite prompt has been accepted.
			If Me.m_outputFile.Exists Then Me.m_outputFile.Delete()
			createOutputFile = True
		End If
	End Function

#Region " Backup Event Handlers "
	Private Sub m_backup_Update(ByVal source As Object, ByVal args As UpdateEventArgs) Handles m_backup.Update
		' Backup raises its events on its own thread; they are handled on the dialog's, in order.
		' BeginInvoke, as a Cancel click waits for that thread to end.
		If Me.InvokeRequired Then Me.BeginInvoke(New UpdateEventHandler(AddressOf m_backup_Update), source, args) : Exit Sub
		Dim itemName As String = String.Empty
		Dim itemKey As String

		' On the final pass m_currentIndex is m_maxIndex + 1, one past the last key, so the
		' label uses the output file name instead.
		If Me.m_isFinalPass Then
			itemName = Me.m_outputFile.Name
		Else
			itemKey = Me.m_selectedKeys(Me.m_currentIndex)
			itemName = Me.SourceCollection(itemKey).Name
		End If

		' For example: "Backing up 3 of 10 from widget Pump A".
		Me.lblStatus.Text = String.Format(c_STATUS_MESSAGE, args.FileIndex, args.TotalFiles, Me.SingleTypeName, itemName)
		Me.progStatus.Maximum = args.TotalFiles
		Me.progStatus.Value = args.FileIndex
	End Sub

	''' <summary>
	''' Each Backup run ends here, which drives the whole sequence: each item in turn, then the
	''' master archive, then the final pass. Each non-final completion records the finished item
	''' and starts the next run.
	''' </summary>
	Private Sub m_backup_Complete(ByVal source As Object, ByVal args As EventArgs) Handles m_backup.Complete
		If Me.InvokeRequired Then Me.BeginInvoke(New CompleteEventHandler(AddressOf m_backup_Complete), source, args) : Exit Sub
		If Not Me.m_isFinalPass Then
			If Me.m_currentIndex < Me.m_maxIndex Then
				' This item is finished, add it to the manifest
				Me.addItemToManifest()
				' and move on to the next one
				lblStatus.Text = String.Format(c_NEXT_PASS_MESSAGE, SingleTypeName)
				' The bar is zeroed until the next run's first Update sets a new maximum.
				progStatus.Maximum = 0
				progStatus.Value = 0

				Me.backupNextItem()

			ElseIf Me.m_currentIndex = Me.m_maxIndex Then
				' This is the last item, add it to the manifest
				Me.addItemToManifest()
				'and proceed to create the master archive
				lblStatus.Text = c_LAST_PASS_MESSAGE
				progStatus.Maximum = 0
				progStatus.Value = 0

				Me.backupMaster()

			End If
		Else
			lblStatus.Text = c_CLEANUP_MESSAGE
			Me.cleanup()

			progStatus.Maximum = 0
			progStatus.Value = 0

			Me.btnBackup.Enabled = True
			Me.Cursor = Cursors.Default
			MessageBox.Show(c_COMPLETE_MESSAGE, c_ALERT_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
			lblStatus.Text = c_IDLE_MESSAGE
			Me.Close()
		End If
	End Sub

	Private Sub m_backup_Cancel(ByVal source As Object, ByVal args As CancelEventArgs) Handles m_backup.Cancel
		If Me.InvokeRequired Then Me.BeginInvoke(New CancelEventHandler(AddressOf m_backup_Cancel), source, args) : Exit Sub
		Me.cleanup()

		Dim errMsg As String = IIf(args.AbortType = CancelEventArgs.AbortTypes.UserAbort, c_CANCEL_MESSAGE, c_ERROR_MESSAGE)

		' The label shows the Backup's own message, while the message box shows only the
		' generic user-abort or error text.
		Me.lblStatus.Text = args.Info.Message
		Me.progStatus.Maximum = 0
		Me.progStatus.Value = 0

		Me.btnBackup.Enabled = True
		Me.Cursor = Cursors.Default
		MessageBox.Show(errMsg, c_ALERT_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
	End Sub
#End Region

End Class
#End Region
