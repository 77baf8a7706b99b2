' Edits a tree of libraries held in MainLibrariesCollection through a chain of SmartList controls,
' where picking a library shows its divisions, a division its sections, and so on down through
' categories, components and narratives. The narrative chosen last feeds neMain and the
' annotated-picture list. Scope, executive summary and conclusion editors write back to the
' selected library only when saved, while the notes box writes back on validation. Copying and
' backup or restore go through dialogs that work on the shared collection.
Option Compare Text

Imports DorraNex.Common.Controls
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Printing
Imports DorraNex.Common
Imports DorraNex.Common.BackupRestore
Imports BriroZo
Imports DorraNex.Commercial.Printing
Imports DorraNex.Commercial.Controls
Imports DorraNex.Commercial.Objects
Imports CommercialNarrativeEditor = DorraNex.Commercial.Controls.NarrativeEditor
Imports mVerbatimEditingOptions = DorraNex.Commercial.Controls.NarrativeEditor.VerbatimEditingOptions


Partial Public Class LibraryEditor

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.Text = "Library Editor"
        ' Binding the list to the shared collection lets every library change made elsewhere in
        ' the program show up here.
        Me.slLibraries.Items = MainLibrariesCollection

    End Sub

    Public ReadOnly Property SelectedLibrary() As Library
        Get
            Return slLibraries.SelectedItem
        End Get
    End Property

    ''' <summary>
    ''' Drives the top of the cascade: a null selection disables the three rich-text editors,
    ''' empties the child lists and greys out the notes box, and a real selection loads every field
    ''' of that library.
    ''' </summary>
    Private Sub slLibraries_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slLibraries.SelectedItemChanged

        Dim [lib] As Library = e.SelectedItem
        Dim Enable As Boolean = Not ([lib] Is Nothing)
        rteScope.Enabled = Enable
        rteExecutiveSummary.Enabled = Enable
        rteConclusion.Enabled = Enable

        ' Leaving early keeps the With block below from reading members of a null library.
        If Enable = False Then
            slDivisions.Items = Nothing
            rtieForms.Items = Nothing
            rtieContracts.Items = Nothing
            DisableControl(ertbLibraryNotes)
            Exit Sub
        End If

        With [lib]
            rteScope.Contents = .Scope
            rteExecutiveSummary.Contents = .ExecutiveSummary
            rteConclusion.Contents = .Conclusion
            slDivisions.Items = [lib].Divisions
            rtieForms.Items = .Forms
            rtieContracts.Items = .Contracts
            ertbLibraryNotes.Rtf = .Notes
        End With
        ' Re-enabling comes after the Rtf load, so the notes box is only usable once it holds this
        ' library's text.
        EnableControl(ertbLibraryNotes)

    End Sub

    ''' <summary>
    ''' Clearing the next list on a null selection keeps stale sections from an earlier division
    ''' from staying visible.
    ''' </summary>
    Private Sub slDivisions_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slDivisions.SelectedItemChanged
        Dim div As Division = e.SelectedItem
        With slSections
            If div Is Nothing Then
                .Items = Nothing
            Else
                .Items = div.Sections
            End If
        End With
    End Sub

    Private Sub slSections_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slSections.SelectedItemChanged
        Dim sec As Section = e.SelectedItem
        With slCategories
            If sec Is Nothing Then
                .Items = Nothing
            Else
                .Items = sec.Categories
            End If
        End With
    End Sub

    Private Sub slCategories_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slCategories.SelectedItemChanged
        Dim cat As Category = e.SelectedItem
        With slComponents
            If cat Is Nothing Then
                .Items = Nothing
            Else
                .Items = cat.Components
            End If
        End With
    End Sub

    Private Sub slComponents_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slComponents.SelectedItemChanged
        Dim Comp As Component = e.SelectedItem
        With slNarratives
            If Comp Is Nothing Then
                .Items = Nothing
            Else
                .Items = Comp.Narratives
            End If
        End With
    End Sub

    ''' <summary>
    ''' The end of the cascade, where the editor and picture list always follow the narrative
    ''' selection, including clearing on Nothing.
    ''' </summary>
    Private Sub slNarratives_SelectedItemChanged(ByVal Sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slNarratives.SelectedItemChanged
        Dim Narr As Narrative = e.SelectedItem
        neMain.Narrative = Narr
        If Narr Is Nothing Then
            aplNarrativePictures.Items = Nothing
        Else
            aplNarrativePictures.Items = Narr.AnnotatedPictures
        End If
    End Sub

    Private Sub slLibraries_AddRequested(ByVal ItemsCollection As Common.Objects.IVBaseItemsCollection, ByVal Position As Integer) Handles slLibraries.AddRequested

        ' Passing the selected row index plus one asks for the new library just after the current
        ' one, so a selection at row 2 gives position 3.
        Dim NewLibrary As Library = _
            Forms.CreateLibraryDialog.Display(slLibraries.SelectedDataRowIndex + 1)

        ' Nothing comes back when the dialog creates no library, so the selection is left alone.
        If NewLibrary Is Nothing Then Exit Sub

        ' Selecting the new library runs slLibraries_SelectedItemChanged, which loads its contents
        ' into the editors.
        slLibraries.SelectedItem = NewLibrary

    End Sub

    Private Sub slNarratives_AddRequested(ByVal ItemsCollection As Common.Objects.IVBaseItemsCollection, ByVal Position As Integer) Handles slNarratives.AddRequested
        ' neMain builds the narrative itself and raises ItemCreated when done, handled just below.
        neMain.AddNew(ItemsCollection, Position)
    End Sub

    Private Sub neMain_ItemCreated(ByVal Sender As Object, ByVal e As CommercialNarrativeEditor.NarrativeEventArgs) Handles neMain.ItemCreated
        slNarratives.SelectedItem = e.Narrative
    End Sub

    Private Sub neMain_EditCancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles neMain.EditCancelled
        ' Reloads the narrative still selected in the list, throwing away unsaved edits in the
        ' editor.
        neMain.Narrative = slNarratives.SelectedItem
    End Sub

    ''' <summary>
    ''' One handler serves all three editors, and Select Case True picks the branch whose editor is
    ''' the sender. SelectedLibrary is read without a null check because these editors are disabled
    ''' when no library is selected.
    ''' </summary>
    Private Sub rteSaveClickedHandler(ByRef Sender As Object, ByRef e As System.EventArgs) Handles rteScope.AfterSave, rteExecutiveSummary.AfterSave, rteConclusion.AfterSave
        Dim rte As Common.Controls.RichTextEditor = Sender
        Select Case True
            Case rte Is rteExecutiveSummary
                SelectedLibrary.ExecutiveSummary = rte.Contents
            Case rte Is rteScope
                SelectedLibrary.Scope = rte.Contents
            Case rte Is rteConclusion
                SelectedLibrary.Conclusion = rte.Contents
        End Select
    End Sub


    ''' <summary>
    ''' Mirrors the save handler, restoring the editor from the library field it maps to so the
    ''' cancelled text is dropped.
    ''' </summary>
    Private Sub rteCancelledHandler(ByRef Sender As Object, ByRef e As System.EventArgs) Handles rteScope.Cancelled, rteExecutiveSummary.Cancelled, rteConclusion.Cancelled
        Dim rte As Common.Controls.RichTextEditor = Sender
        Select Case True
            Case rte Is rteExecutiveSummary
                rte.Contents = SelectedLibrary.ExecutiveSummary
            Case rte Is rteScope
                rte.Contents = SelectedLibrary.Scope
            Case rte Is rteConclusion
                rte.Contents = SelectedLibrary.Conclusion
        End Select
    End Sub

    ''' <summary>
    ''' Notes have no save button and are stored whenever the box validates, usually when focus
    ''' leaves it.
    ''' </summary>
    Private Sub ertbLibraryNotes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ertbLibraryNotes.Validating
        Dim [lib] As Library = slLibraries.SelectedItem
        If [lib] Is Nothing Then
            Exit Sub
        End If
        [lib].Notes = ertbLibraryNotes.Rtf
    End Sub

    Private Sub slLibraries_MoveCopyRequested(ByVal sender As Object, ByVal e As SmartList.IVBaseItemEventArgs) Handles slLibraries.MoveCopyRequested
        Dim sl As SmartList = sender
        'NOTE: slDivisions_MoveCopyRequested handles divisions, sections, categories, components and narratives
        Dim prompt As String = _
            "Please enter a name for the new Library."
        Dim NewName As String = InputBox(prompt, "Copy Library")
        ' A cancelled InputBox or a blank name trims to zero length, so no copy is made.
        If NewName.Trim.Length > 0 Then
            Dim ExistingIndex As Integer = MainLibrariesCollection.FindIndexByName(NewName)
            ' FindIndexByName returns -1 when no library has the name, so any index of 0 or more
            ' means a clash.
            If ExistingIndex > -1 Then
                MsgBox("A Library with that name already exists." & vbNewLine & vbNewLine & _
                       "Please try again using a different name.", vbOKOnly + vbExclamation, _
                       "Can't copy Library")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor paint before CopyItem keeps the UI thread busy.
            System.Windows.Forms.Application.DoEvents()
            ' The copy is given NewName through its "Name" property, so it does not clash with the
            ' source.
            MainLibrariesCollection.CopyItem(sl.SelectedItem, NewName, "Name")
            Me.Cursor = Cursors.Default
            System.Windows.Forms.Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' All five lower lists share this dialog, which gets the selected item and the owning form.
    ''' </summary>
    Private Sub slDivisions_MoveCopyRequested(ByVal sender As Object, ByVal e As DorraNex.Common.Controls.SmartList.IVBaseItemEventArgs) Handles slDivisions.MoveCopyRequested, slSections.MoveCopyRequested, slCategories.MoveCopyRequested, slComponents.MoveCopyRequested, slNarratives.MoveCopyRequested
        Dim sl As SmartList = sender
        Forms.LibraryMoveCopyDialog.Display(sl.SelectedItem, sl.ParentForm)
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' The whole library collection is handed to the backup dialog, owned by the main form's
        ' single instance.
        BackupItemDialog.Display(MainLibrariesCollection, Nothing, MainForm.SingleInstance())
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        RestoreItemDialog.Display(MainLibrariesCollection, MainForm.SingleInstance())
    End Sub

    ''' <summary>
    ''' Used for the notes box when no library is selected. EnableControl below undoes it.
    ''' </summary>
    Private Sub DisableControl(ByVal C As Control)
        C.Enabled = False
    End Sub

    Private Sub EnableControl(ByVal C As Control)
        C.Enabled = True
    End Sub
End Class
