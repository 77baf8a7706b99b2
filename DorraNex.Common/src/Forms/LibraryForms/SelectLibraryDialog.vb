Imports DorraNex.Common.Interfaces
Imports DorraNex.Common.Controls
Imports DorraNex.Common.DAL
Imports DorraNex.Common.Windows
Imports BriroZo
Namespace Forms.LibraryForms
''' <summary>
''' Allow the user to select a library from the collection cache.
''' </summary>
''' <remarks></remarks>
Public Class SelectLibraryDialog

    ''' <summary>
    ''' Assigned only in the constructor; it holds the collection the list box was filled from.
    ''' </summary>
    Public ReadOnly Libraries As DAL.Collections.IVCollectionBase

    ''' <summary>
    ''' Only the designer uses this; callers go through Display, which always uses the constructor
    ''' that fills the list.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub

    '*********************************************************************************************************************************
    ' VARIATION: MODAL DIALOG
    ' This is the display method to call from the main screen.
    ' Its primary responsibility is to display the form, wait for it to be closed, and then
    ' return the selected library (if any)
    ' @ParentForm=Form [optional]
    ' @Return Value=ILibrary
    '*********************************************************************************************************************************
    Public Shared Function Display(ByVal Libraries As DAL.Collections.IVCollectionBase, Optional ByVal ParentForm As Form = Nothing) As ILibrary
        ' With no library given, the first entry in the list is preselected.
        Return SelectLibraryDialog.Display(Libraries, Nothing, ParentForm)
    End Function

    ''' <summary>
    ''' Returns Nothing for any result other than OK, including closing the window. Otherwise it
    ''' returns the selected list item, which is the library's data row.
    ''' </summary>
    Public Shared Function Display(ByVal Libraries As DAL.Collections.IVCollectionBase, ByVal SelectedLibrary As ILibrary, Optional ByVal ParentForm As Form = Nothing) As ILibrary
        Dim mForm As New SelectLibraryDialog(Libraries, SelectedLibrary)
        If BriroZo.Utils.UI.Forms.Display(mForm, ParentForm) = System.Windows.Forms.DialogResult.OK Then
            Return mForm.SelectedLibraryRow
        Else
            Return Nothing
        End If
    End Function

    '*********************************************************************************************************************************
    ' INSTANCE METHOD
    '*********************************************************************************************************************************
    Private Sub New(ByVal Libraries As DAL.Collections.IVCollectionBase, ByVal SelectedLibrary As ILibrary)
        InitializeComponent()
        Me.Libraries = Libraries
        ' Stays 0 when no match is found, so an unknown or deleted library falls back to the first
        ' entry.
        Dim mSelectedIndex As Integer = 0
        Dim mLibrary As ILibrary
        Dim mView As DataRowView

        For Each mView In Libraries
            ' The list box holds the rows themselves, so SelectedLibraryRow can hand back the
            ' selected item directly.
            mLibrary = mView.Row
            Me.lbLibraries.Items.Add(mLibrary)
            ' The deleted-state test comes first; AndAlso skips the ID comparison for a deleted
            ' row. If several rows share the ID, the last one wins.
            If (Not SelectedLibrary Is Nothing AndAlso SelectedLibrary.Row.RowState <> DataRowState.Deleted AndAlso mLibrary.ID = SelectedLibrary.ID) Then
                mSelectedIndex = Me.lbLibraries.Items.Count - 1
            End If
        Next
        ' With an empty collection nothing is selected and Select keeps its designer default of
        ' disabled.
        If Me.lbLibraries.Items.Count > 0 Then
            Me.lbLibraries.SelectedIndex = mSelectedIndex
        End If
    End Sub


    '*********************************************************************************************************************************
    ' EVENT: SERVICE: DOUBLE-CLICK ITEM
    ' If the user double clicks a library, let's intercept this and simulate a click of [OK].
    ' @Sender=Object
    ' @Args=EventArgs
    ' @Return Value=void
    '*********************************************************************************************************************************
    Private Sub lbLibraries_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbLibraries.DoubleClick
        ' With an empty list this still returns OK, and Display then yields Nothing.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    '*********************************************************************************************************************************
    ' EVENT: UPDATE NOTES
    ' When a different library is selected, update the notes box.
    ' @Sender=Object
    ' @Args=EventArgs
    ' @Return Value=void
    '*********************************************************************************************************************************
    Private Sub lbLibraries_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbLibraries.SelectedIndexChanged
        Dim mLibrary As ILibrary
        If (Me.lbLibraries.SelectedItem Is Nothing) Then
            Me.rtbNotes.Clear()
            Me.btnSelect.Enabled = False
        Else
            mLibrary = Me.lbLibraries.SelectedItem
            ' Notes may be stored as RTF or as plain text. Assigning non-RTF text to Rtf throws,
            ' so the text is shown as plain text instead.
            Try
                Me.rtbNotes.Rtf = mLibrary.Notes
            Catch mEx As Exception
                Me.rtbNotes.Text = mLibrary.Notes
            End Try
            mLibrary = Nothing
            Me.btnSelect.Enabled = True
        End If
    End Sub


    Public ReadOnly Property SelectedLibraryRow() As DataRow
        Get
            If (Me.lbLibraries.SelectedItem Is Nothing) Then Return Nothing
            Return Me.lbLibraries.SelectedItem
        End Get
    End Property
End Class
End Namespace
