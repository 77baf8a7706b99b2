' Provides a base edit dialog that binds to a single DataRow, and subclasses move data between
' their controls and that row. A constructor fixes Items, ActiveItem and EditMode, either from a
' collection (new row or its current row) or from a row alone (mode from its RowState). OnLoad
' then runs InitUI and LoadFromData, and only afterwards enables the DirtyStateManager. Save runs
' ValidateForm and SaveToData, writes the row through Items, then reloads it by ID. Subclasses
' must override LoadFromData and SaveToData.
Option Compare Text

Imports BriroZo.Utils.UI
Imports BriroZo.Enums
Imports BriroZo.Exceptions
Imports DorraNex.Common.DAL.Collections


Namespace Forms.BaseForms

    ''' <summary>
    ''' Subclasses supply LoadFromData, SaveToData and optionally ValidateForm; the base class owns
    ''' captions, button text and the save/cancel flow.
    ''' </summary>
    Public Class ItemEditDialogBase

#Region " Windows Form Designer generated code "

        'Used for designing in the windows designer
        Private Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub


#End Region

#Region "    Fields   "

        ''' <summary>
        ''' Subclasses can replace these labels before the form loads, because InitUI reads them
        ''' only at load time.
        ''' </summary>
        Protected strAddNewOKButtonText = "Add"
        Protected strUpdateOKButtonText = "Save"
        Protected strContinueButtonText = "Continue"

#End Region

#Region "    Form Constants "

        ''' <summary>
        ''' {0} receives the singular type name from Items.IVTypeName.
        ''' </summary>
        Protected Const cstrAddNewCaption As String = "Create New {0}"
        Protected Const cstrUpdateCaption As String = "Edit {0}"

#End Region

#Region "    Constructors and Initializing "

        ''' <summary>
        ''' In Continue mode the OK button reads "Continue", Close is hidden, and every close of the
        ''' form runs Save unless a save has already succeeded. AllButtons shows OK and Cancel, as OkCancel does.
        ''' </summary>
        Public Enum DialogButtonMode
            OkCancel
            [Continue]
            AllButtons
        End Enum

        Private ReadOnly ButtonMode As DialogButtonMode

        Public ReadOnly Items As IVCollectionBase
        Public ReadOnly ActiveItem As DataRow
        Public ReadOnly EditMode As EditModeEnum

        Protected Sub New(Items As IVCollectionBase, EditMode As EditModeEnum)

            Me.New(Items, EditMode, DialogButtonMode.OkCancel)


        End Sub

        ''' <summary>
        ''' The collection is checked before any row is taken from it. An EditMode other than Add or
        ''' Edit leaves ActiveItem as Nothing.
        ''' </summary>
        Protected Sub New(Items As IVCollectionBase, EditMode As EditModeEnum, ButtonMode As DialogButtonMode)

            Items.CheckIfInitialized()

            Call InitializeComponent()

            Me.ButtonMode = ButtonMode

            Me.Items = Items
            Me.EditMode = EditMode


            Select Case EditMode
                Case EditModeEnum.Add
                    Me.ActiveItem = Items.CreateNewRow()

                Case EditModeEnum.Edit
                    Me.ActiveItem = Items.CurrentRow

            End Select

        End Sub

        Protected Sub New(ActiveItem As DataRow)
            Me.New(ActiveItem, DialogButtonMode.OkCancel)
        End Sub

        ''' <summary>
        ''' Items is derived from the row itself, so the initialization check can only run after
        ''' that lookup. Example: a row made with NewRow but not yet added is Detached, so it opens
        ''' in Add mode.
        ''' </summary>
        Protected Sub New(ActiveItem As DataRow, ButtonMode As DialogButtonMode)
            Call InitializeComponent()

            Me.ButtonMode = ButtonMode

            Me.Items = DAL.Collections.IVCollectionBase.GetIVCollection(ActiveItem)
            Me.ActiveItem = ActiveItem

            Select Case ActiveItem.RowState

                Case DataRowState.Deleted
                    Throw New Exception("You cannot edit a row that has been deleted")

                Case DataRowState.Detached
                    Me.EditMode = EditModeEnum.Add

                Case Else
                    Me.EditMode = EditModeEnum.Edit

            End Select

            Call Me.Items.CheckIfInitialized()

        End Sub

#End Region

#Region "    Events "

        ''' <summary>
        ''' OnLoad calls this, so a subclass that does not override it fails as soon as the form is
        ''' shown.
        ''' </summary>
        Protected Overridable Sub LoadFromData()
            Throw New MustOverrideMemberException("LoadFromData", "ItemEditDialogBase")
        End Sub

        Protected Overridable Sub SaveToData()
            Throw New MustOverrideMemberException("SaveToData", "ItemEditDialogBase")
        End Sub

        Protected Overrides Sub OnLoad(e As System.EventArgs)

            MyBase.OnLoad(e)

            ' Skipping this in the designer avoids calling InitUI and LoadFromData, whose base
            ' versions would throw.
            If Not Me.DesignMode Then
                Call Me.InitUI()

                'Initialize the main UI controls with the current data

                Call Me.LoadFromData()

                'UN-EMBARGO the dirty state manager. (it is embargoed in the designer to lower load-time)

                Me.DirtyStateManager.Enabled = True
            End If

        End Sub

        Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
            MyBase.OnClosing(e)

            ' In Continue mode a successful Save has already set DialogResult to OK, so this check
            ' keeps the row from being saved twice.
            If Me.ButtonMode = DialogButtonMode.Continue AndAlso Me.DialogResult <> DialogResult.OK Then
                Call Me.Save()
            End If
        End Sub

        '==========================================================================================================
        ' Changes the form depending on wheter the user is trying to add a new item, or update an existing one.
        '==========================================================================================================
        Protected Overridable Sub InitUI()

            Select Case Me.EditMode

                Case EditModeEnum.Add
                    ' A new row has no stored state to test, so library sync is decided from its
                    ' table; in Edit mode the row itself is tested.
                    Me.Text = " " & String.Format(cstrAddNewCaption, Items.IVTypeName(NameTypeEnum.Singular))
                    Me.btnOK.Text = strAddNewOKButtonText
                    Me.CanUpdateLibrary = DAL.Utils.AllowsLibrarySync(Me.ActiveItem.Table)

                Case EditModeEnum.Edit
                    Me.Text = " " & String.Format(cstrUpdateCaption, Items.IVTypeName(NameTypeEnum.Singular))
                    Me.btnOK.Text = strUpdateOKButtonText
                    Me.CanUpdateLibrary = DAL.Utils.AllowsLibrarySync(Me.ActiveItem)

            End Select

            ' This runs after the EditMode block, so "Continue" replaces the Add or Save label set
            ' there.
            Select Case ButtonMode

                Case DialogButtonMode.Continue
                    Me.btnOK.Text = strContinueButtonText
                    Me.btnCancel.Visible = False

            End Select


        End Sub

#End Region

#Region "    Click Handling "

        Protected Sub Save()

            Dim strError As String = Nothing

            ' Nothing means valid; any other string stops the save and is shown to the user.
            strError = ValidateForm()

            If strError Is Nothing Then

                'Save the data in the edit UI to the table

                Try
                    Call SaveToData()

                    If Me.CanUpdateLibrary Then
                        ' The flag is only written when the checkbox is visible, so tables without
                        ' library sync never have this column touched.
                        Me.ActiveItem("SyncLibrary") = ShouldUpdateLibrary
                    End If

                    'Commit these changes to the database...

                    Call Me.Items.Save(Me.ActiveItem)
                    ' Reloading by ID brings back values set by the database, such as a newly
                    ' assigned ID.
                    Call Me.Items.LoadByID(ActiveItem("ID"), DorraNex.Common.Enums.IDTypeEnum.Sibling)

                Catch oException As Exception

                    ' A duplicate-key failure is detected from the exception text and reworded for
                    ' the user; other errors are shown as raised.
                    If oException.Message.Contains("UNIQUE KEY") Then
                        strError = String.Format("The {0} '{1}' is already in use.",
                                                    Me.Items.IVTypeName(NameTypeEnum.Singular),
                                                    Me.ActiveItem.ToString)
                    Else
                        strError = oException.Message
                    End If


                End Try

            End If

            If strError Is Nothing Then

                ' Setting DialogResult on a modal form closes it, which is how a successful OK
                ' finishes the dialog.
                Me.DialogResult = DialogResult.OK

            Else
                MsgBox("There was a problem saving changes to the " & Me.Items.IVTypeName(NameTypeEnum.Singular) & "." & vbCrLf & vbCrLf & strError, MsgBoxStyle.Exclamation, "Problem Saving " & Me.Items.IVTypeName(NameTypeEnum.Singular))

            End If

        End Sub

        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

            Me.Save()

        End Sub

        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

            If Me.EditMode = EditModeEnum.Edit Then
                ' RejectChanges restores the row's original values. In Add mode the new row is
                ' left as it is.
                Call Me.ActiveItem.RejectChanges()
            End If

            Me.DialogResult = DialogResult.Cancel

            Call Me.Close()

        End Sub

#End Region

#Region "    Getters/Setters "

        ''' <summary>
        ''' Hidden from the designer and from serialization, because the value lives in the
        ''' checkbox's visibility and is set in InitUI.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always),
         System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden),
         System.ComponentModel.Browsable(False)>
        Public Property CanUpdateLibrary As Boolean
            Get
                Return Me.chkChangeInLibrary.Visible
            End Get
            Set(value As Boolean)
                Me.chkChangeInLibrary.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' True only when the checkbox is both shown and checked.
        ''' </summary>
        Public ReadOnly Property ShouldUpdateLibrary As Boolean
            Get
                If Not Me.CanUpdateLibrary OrElse Not Me.chkChangeInLibrary.Checked Then
                    Return False
                Else
                    Return True
                End If
            End Get

        End Property

        ''' <summary>
        ''' Subclasses return an error message to block saving, or Nothing to allow it.
        ''' </summary>
        Protected Overridable Function ValidateForm() As String
            Return Nothing
        End Function

#End Region

    End Class

End Namespace
