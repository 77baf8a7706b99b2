Option Compare Text

Imports BriroZo.Enums
Imports BriroZo.Utils
Imports IVData = DorraNex.Common.DAL
Imports IVEnums = DorraNex.Common.Enums

Namespace Forms
''' <summary>
''' Modal dialog that edits one general comment row and saves it through its owning collection. The
''' Save button stays disabled until the user changes the summary or the full text.
''' </summary>
Public Class GeneralCommentEditDialog
    Protected _IsDirty As Boolean
    Private Const cstrAddNewOKButtonText As String = "Add"
    Private Const cstrUpdateOKButtonText As String = "Save"
    Private m_Items As IVData.Collections.IVCollectionBase
    Private m_DataRow As DataRow
    Private m_EditMode As EditModeEnum

    ''' <summary>
    ''' While True, requests to set IsDirty to True are ignored, so text changes made by code do not
    ''' enable Save. It is cleared only when IsDirty is set to False, so every method that sets it
    ''' must end with IsDirty = False.
    ''' </summary>
    Private IgnoreSetIsDirtyTrue As Boolean = False

#Region " Static Display() Methods "

    Public Overloads Shared Function Display(ByVal ItemRow As DataRow) As DialogResult
        Return Display(ItemRow, Nothing)
    End Function
    Public Overloads Shared Function Display(ByVal ItemRow As DataRow, ByVal ParentForm As Form) As DialogResult
        Dim dlg As New GeneralCommentEditDialog(ItemRow)
        Return UI.Forms.Display(dlg, ParentForm)
    End Function

    Public Overloads Shared Function Display(ByVal ItemCollection As IVData.Collections.IVCollectionBase, ByVal EditMode As EditModeEnum) As DialogResult
        Return Display(ItemCollection, EditMode, Nothing)
    End Function
    Public Overloads Shared Function Display(ByVal ItemCollection As IVData.Collections.IVCollectionBase, ByVal EditMode As EditModeEnum, ByVal ParentForm As Form) As DialogResult
        Dim dlg As New GeneralCommentEditDialog(ItemCollection, EditMode)
        Return UI.Forms.Display(dlg, ParentForm)
    End Function

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Initializes a new instance of the Comment Edit Dialog to edit/view an existing general comment
    ''' </summary>
    ''' <param name="Item">The General Comment to be viewed/edited.</param>
    ''' <remarks>The constructor will call DisableControl if the Item is null or the Item's host collection has no data source.</remarks>
    Public Sub New(ByVal Item As DataRow)
        InitializeComponent()

        'If the control was passed no item, then disable the control
        If Item Is Nothing Then
            DisableControl()
        Else
            m_DataRow = Item

            'Get the parent's collection object
            m_Items = IVData.Collections.IVCollectionBase.GetIVCollection(Item)
            'If the parent's collection has no data source, then disable the control
            If Not m_Items.HasDataSource Then
                DisableControl()
            Else
                'Determine whether the item will be added or updated
                Select Case m_DataRow.RowState
                    Case DataRowState.Detached
                        'When the row state indicates that the item has not been saved to the database yet,
                        'then set the control to "Add" mode.
                        m_EditMode = EditModeEnum.AddNew
                        ' A row that was never added to a table is saved through AddRow, so the
                        ' button reads "Add".
                        btnSave.Text = cstrAddNewOKButtonText
                    Case Else
                        'Otherwise, set the control to "Edit" mode.
                        m_EditMode = EditModeEnum.Update
                        btnSave.Text = cstrUpdateOKButtonText
                End Select

                LoadFormValues()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Initializes a new instance of the General Comments Dialog to create a new general comment
    ''' </summary>
    ''' <param name="Items">The collection controlled by this dialog</param>
    ''' <param name="EditMode">The editing mode (Add or Edit)</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Items As IVData.Collections.IVCollectionBase, ByVal EditMode As EditModeEnum)
        InitializeComponent()

        'Disable the control if the collection has no data source
        If Not Items.HasDataSource Then
            DisableControl()
        Else
            m_Items = Items
            m_EditMode = EditMode
            'Set up the control depending on the edit mode
            Select Case EditMode
                Case EditModeEnum.AddNew
                    m_DataRow = m_Items.CreateNewRow
                    btnSave.Text = cstrAddNewOKButtonText
                Case EditModeEnum.Update
                    m_DataRow = m_Items.CurrentRow
                    btnSave.Text = cstrUpdateOKButtonText
            End Select

            LoadFormValues()
        End If
    End Sub

#End Region

#Region " Form Control Properties "

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Summary() As String
        Get
            Return tbSummary.Text.Trim()
        End Get
        Set(Value As String)
            tbSummary.Text = Value.Trim()
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    <ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property FullText() As String
        Get
            Return ebFullText.RichText
        End Get
        Set(Value As String)
            ebFullText.RichText = Value
        End Set
    End Property


    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.Browsable(False), _
    ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property SyncLibrary() As Object
        Get
            Return chkChangeInLibrary.Checked
        End Get
        Set(ByVal value As Object)
            chkChangeInLibrary.Checked = value
        End Set
    End Property

#End Region

#Region " Custom Form Component Properties "

    ''' <summary>
    ''' A flag that is set to True when any change is made to the control by the user.  This flag is also
    ''' set to True programmatically whenever certain values are set in the controls.
    ''' </summary>
    ''' <remarks></remarks>
    Public Overloads Property IsDirty() As Boolean
        Get
            Return Me._IsDirty
        End Get
        Set(ByVal value As Boolean)
            'Ignore attempts to set the DirtyFlag to true when "IgnoreSetIsDirtyTrue" is true
            If Not value Then
                ' Setting the flag to False turns dirty tracking back on.
                IgnoreSetIsDirtyTrue = False
            Else
                If IgnoreSetIsDirtyTrue Then Exit Property
            End If

            Me._IsDirty = value

            'Enable/disable the save button for the General Comments Section depending on the IsDirty Flag's new value.
            btnSave.Enabled = Me._IsDirty
        End Set
    End Property

    <ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DataRow() As DataRow
        Get
            Return m_DataRow
        End Get
    End Property

#End Region

#Region " Form Event Handlers "

    Private Sub ButtonHandler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click, btnCancel.Click
        Select Case True
            ' Both buttons share this handler, and the sender decides which action runs.
            Case sender Is btnSave
                Save()
            Case sender Is btnCancel
                Cancel()
        End Select
    End Sub

    Private Sub Save()
        Try
            ' Summary is already trimmed, so a summary made only of spaces counts as missing.
            If (Summary Is Nothing OrElse Summary.Length = 0) Then
                MessageBox.Show("Summary is required.", "Unable to Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'Show the wait cursor
            Me.Cursor = Cursors.WaitCursor
            ' Lets the wait cursor show before the save blocks the UI thread.
            Application.DoEvents()


            ' This runs before FullText is read below, so an empty body is stored as the summary
            ' text.
            If ebFullText.PlainText Is Nothing OrElse ebFullText.PlainText.Trim.Length = 0 Then
                ebFullText.PlainText = Summary
            End If

            'Set the add/edit row's values from the form contents.
            With m_DataRow
                .Item("Summary") = Summary
                .Item("FullText") = FullText
                ' The SyncLibrary column is written only when LoadFormValues made the checkbox
                ' visible. Otherwise the column keeps its value.
                If chkChangeInLibrary.Visible = True Then
                    .Item("SyncLibrary") = chkChangeInLibrary.Checked
                End If
            End With


            'If the row is to be added to the collection, then add the row
            If m_EditMode = EditModeEnum.AddNew Then
                ' Only a new row is added to the collection. A Detached row, or one from
                ' CreateNewRow, belongs to no table until this call.
                m_Items.AddRow(m_DataRow)
            End If

            'Update the collection record set
            With m_Items
                .Save()

                'Fetch the new record's ID
                Dim intNewID As Integer = m_DataRow("ID")

                'If the new row is not the current row, then reload the collection 
                'having it the new item the current record set's current record
                If Not .CurrentID.Equals(intNewID) Then
                    ' Reloads so the saved row becomes the collection's current record. The row is
                    ' then looked up again so that LoadFormValues and the DataRow property use the
                    ' row from the reloaded collection.
                    .LoadByID(intNewID, IVEnums.IDTypeEnum.Sibling)

                    'Reassign the m_DataRow variable to point to the new current row.
                    m_DataRow = .FindRow("ID", intNewID)
                End If
            End With

            LoadFormValues()

            'Restore the cursor back to its original Appearance
            Me.Cursor = Cursors.Default
            'Call a DoEvents to reset the cursor
            Application.DoEvents()

            'Close the form and set the result to OK.
            DialogResult = DialogResult.OK
            Me.Close()
        Catch SQLErr As SqlClient.SqlException
            'If the item was a add attempt, then remove the row
            If m_EditMode = EditModeEnum.AddNew Then BriroZo.Utils.Data.RemoveRow(m_DataRow)

            'Restore the cursor back to its original Appearance
            Me.Cursor = Cursors.Default
            'Call a DoEvents to reset the cursor
            Application.DoEvents()

            'If a unique key was violated, then warn the user that a comment with this summary is already in use.
            If SQLErr.Message.Contains("UNIQUE KEY") Then
                MessageBox.Show("A general comment with this summary is already in use." & vbNewLine & _
                  "Please choose a new summary.", "Unable to Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                'Otherwise, inform the user of the problem
                MessageBox.Show("An error occurred while saving." & vbNewLine & _
                  "Please try again.", "Unable to Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try
    End Sub

    Private Sub Cancel()
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub DisableControl()
        ' Suppresses dirty tracking while the summary is cleared. IsDirty = False at the end turns
        ' it back on.
        IgnoreSetIsDirtyTrue = True

        With tbSummary
            .Text = String.Empty
            .Enabled = False

        End With

        ebFullText.Enabled = False

        btnSave.Enabled = False
        ' The constructors do not call LoadFormValues after this, so the form stays disabled.
        Me.Enabled = False

        IsDirty = False
    End Sub

    Private Sub SetDirtyHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSummary.TextChanged, ebFullText.TextChanged
        Me.IsDirty = True
    End Sub

    Private Sub LoadFormValues()
        ' Loading values raises TextChanged. This keeps that from marking the form dirty.
        IgnoreSetIsDirtyTrue = True


        'Determine whether a data source is available.
        Dim blnSourceIsAvailable As Boolean = m_Items IsNot Nothing AndAlso m_DataRow IsNot Nothing

        tbSummary.Enabled = blnSourceIsAvailable
        ebFullText.Enabled = blnSourceIsAvailable


        If blnSourceIsAvailable Then
            With m_DataRow
                Summary = .Item("Summary")
                FullText = .Item("FullText")
            End With

            If m_EditMode = EditModeEnum.Update Then
                ' In Update mode sync permission is checked on the row itself. For a new row it is
                ' checked on the row's table.
                chkChangeInLibrary.Visible = IVData.Utils.AllowsLibrarySync(m_DataRow)
            Else
                chkChangeInLibrary.Visible = IVData.Utils.AllowsLibrarySync(m_DataRow.Table)
            End If

        Else
            Summary = String.Empty
            FullText = String.Empty
        End If


        'Enable the control
        Me.Enabled = True

        'Disable the Save button until a change is made
        IsDirty = False
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)

        ' The prompt is shown only when unsaved edits exist.
        If Not IsDirty Then Exit Sub

        ' OkCancel (1) Or YesNoCancel (3) gives 3, which is YesNoCancel, and Question adds 32.
        ' That is why the cases below test Yes, No and Cancel.
        Select Case MsgBox("You have unsaved changes in the narrative editor.  Would you like to save them now?", Microsoft.VisualBasic.MsgBoxStyle.OkCancel Or Microsoft.VisualBasic.MsgBoxStyle.Question Or Microsoft.VisualBasic.MsgBoxStyle.YesNoCancel, "Save Changes?")
            Case MsgBoxResult.Yes
                Save()
            Case MsgBoxResult.No
                ' Choosing No throws away the edits by reloading the row's stored values, which
                ' also clears the dirty flag.
                LoadFormValues()
            Case MsgBoxResult.Cancel
                ' Cancelling keeps focus on the form and leaves the edits in place.
                e.Cancel = True
        End Select
    End Sub

#End Region

End Class
End Namespace
