' Lets the user create a new library, optionally based on an existing library picked from a list.
' Prompt builds the dialog, shows it and returns NewLibrary only when it closes with OK. The
' constructor fills the list from MainLibrariesCollection and preselects the caller's current
' library. CreateLibrary checks the name, adds a row copying the source library's print options
' and ID, then saves it. If saving fails, it removes the row and asks whether to try again. Option
' Compare Text makes the duplicate-name check ignore case.
Option Compare Text

Imports DorraNex.Residential.DAL.LibraryAccess
Imports BriroZo.Utils

Namespace Forms.LibraryForms
Class CreateLibraryDialog

#Region " Field Declarations "

    ''' <summary>
    ''' Reused on every create attempt, so its fields must be cleared before each one.
    ''' </summary>
    Private ReadOnly VFM As New BriroZo.DAL.VirtualColumns.VirtualFieldManager
    Private _NewLibrary As LibrariesRow

#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    '''  Creates a Flagging Library Creation Dialog
    ''' </summary>
    Public Shared Function Prompt(ByVal CurrentlySelectedLibrary As LibrariesRow, _
                                  Optional ByVal ParentForm As Form = Nothing) As LibrariesRow
        Dim CreateDialog As New CreateLibraryDialog(CurrentlySelectedLibrary)
        If UI.Forms.Display(CreateDialog, ParentForm) = DialogResult.OK Then
            Return CreateDialog.NewLibrary
        Else
            Return Nothing
        End If
    End Function

    Private Sub New(ByVal CurrentlySelectedLibrary As LibrariesRow)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
        btnCreate.Enabled = False

        Dim LibraryRow As LibrariesRow
        Dim Counter As Integer = 0
        ' Walks the BindingSource view, so the list follows the view's current order and filter
        ' rather than the raw table.
        For Each row As System.Data.DataRowView In CType(MainLibrariesCollection, BindingSource)
            LibraryRow = CType(row.Row, LibrariesRow)
            lbSourceLibrary.Items.Add(LibraryRow)
            If CurrentlySelectedLibrary IsNot Nothing _
                AndAlso LibraryRow.ID = CurrentlySelectedLibrary.ID Then
                ' Records the list index of the matching row, which is the item just added.
                Counter = lbSourceLibrary.Items.Count - 1
            End If
        Next
        ' Counter stays 0 when nothing matches, so the first library is selected by default.
        lbSourceLibrary.SelectedIndex = Counter
    End Sub

#End Region

    Private ReadOnly Property SourceLibrary() As LibrariesRow
        Get
            With lbSourceLibrary
                ' Only an item whose type is exactly LibrariesRow counts as a source; any other
                ' item gives Nothing.
                If .SelectedItem.GetType Is GetType(LibrariesRow) Then _
                    Return .SelectedItem
            End With
            Return Nothing
        End Get
    End Property

    Private Property NewLibraryName() As String
        Get
            ' Trimming means a name of only spaces reads as empty.
            Return tbName.Text.Trim
        End Get
        Set(ByVal value As String)
            tbName.Text = value.Trim
        End Set
    End Property

    Public Property NewLibrary() As LibrariesRow
        Get
            Return _NewLibrary
        End Get
        Private Set(ByVal value As LibrariesRow)
            _NewLibrary = value
        End Set
    End Property

    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        CreateLibrary()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName.TextChanged
        ' Typing "   " leaves the button disabled, because the trimmed length is 0.
        btnCreate.Enabled = (NewLibraryName.Length <> 0)
    End Sub

    Private Sub CreateLibrary()

        ' Checks the name again here, so this routine does not rely on the button's enabled state.
        If NewLibraryName.Length = 0 Then
            MessageBox.Show("A Library must have a name. Please enter a name.", _
                            "Unable to Create Library", MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' make sure the name given isn't already in use
        For Each FlagRow As LibrariesRow In MainLibrariesCollection.Rows
            ' Under Option Compare Text, "Main" and "MAIN" count as the same name.
            If FlagRow.Name = NewLibraryName Then
                MessageBox.Show("The name you have selected is already in use.", _
                                "Name Not Unique", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next

        Me.Cursor = Cursors.WaitCursor

        'creates a new library using the selected library
        'as the template for the new library

        ' Set the Notes field
        With VFM
            ' Stops values left from a failed earlier attempt from leaking into VFM.XML.
            .ClearAllFields()
            .Field("Notes") = rtbNotes.Rtf
        End With

        ' With no source library, the new row gets no print options and a source ID of 0.
        Dim SourceLibraryOptions As String = Nothing
        Dim SourceLibraryID As Integer = 0
        If SourceLibrary IsNot Nothing Then
            SourceLibraryOptions = SourceLibrary.PrintOptionsXML
            SourceLibraryID = SourceLibrary.ID
        End If
        ' The row goes into the shared table before it is saved, so a failed save has to remove it
        ' again.
        NewLibrary = MainLibrariesCollection.DataTable.AddLibrariesRow(NewLibraryName, 0, _
                                                                       SourceLibraryOptions, VFM.XML, _
                                                                       SourceLibraryID, rtbNotes.Rtf)
        Try
            Common.DAL.Collections.IVCollectionBase.SaveItem(NewLibrary)
            DialogResult = DialogResult.OK
            Me.Close()
        Catch dex As Exception When TypeOf dex Is System.Data.DataException OrElse TypeOf dex Is System.Data.SqlClient.SqlException
            MainLibrariesCollection.DataTable.Rows.Remove(NewLibrary)
            NewLibrary = Nothing
            Dim ErrorTitle As String
            ' Matching is on the exact type name, so a subclass such as ConstraintException falls
            ' through to "Error".
            Select Case dex.GetType.Name
                Case "DataException" : ErrorTitle = "Data Error"
                Case "SqlException" : ErrorTitle = "SQL Error"
                Case Else : ErrorTitle = "Error"
            End Select
            ' Answering Yes keeps the dialog open so the user can retry; No cancels and closes it.
            If MsgBox(String.Format("There was an error while creating the new library.{0}{0}{1}: {2}{0}{0}" & _
                                    "Would you like to try again?", vbNewLine, ErrorTitle, dex.Message), _
                      MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Error Creating Library") = MsgBoxResult.No Then _
                DialogResult = DialogResult.Cancel : Me.Close()
        Finally
            ' Restores the cursor on success, on a handled error and on an unhandled one.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
End Namespace
