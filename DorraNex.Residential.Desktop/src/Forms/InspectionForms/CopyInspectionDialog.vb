' Shows a modal dialog that creates a new inspection from the currently selected one and hands it
' back, or Nothing if the user does not finish. Prompt builds the dialog around the source row,
' displays it, and reads NewInspection only when the dialog closes with OK. CopyInspection checks
' the name and the copy option, builds the new row's virtual-column XML, adds and saves the row,
' and then asks the table adapter to copy data from the source ID to the new ID. If that step
' throws a data or SQL exception, the row is taken back out of the table and the user may try
' again. Option Compare Text makes the name check and the Select Case on exception type names
' case-insensitive.
Option Compare Text

Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.InspectionAccessTableAdapters

Namespace Forms.InspectionForms
Public Class CopyInspectionDialog

    ''' <summary>
    ''' Holds the virtual field manager for the latest copy attempt and is rebuilt on every attempt.
    ''' </summary>
    Private VFM As BriroZo.DAL.VirtualColumns.VirtualFieldManager

    Public Shared Function Prompt(ByVal CurrentlySelectedInspection As InspectionsRow, Optional ByVal ParentForm As Form = Nothing) As InspectionsRow
        Dim d As New CopyInspectionDialog(CurrentlySelectedInspection)
        If BriroZo.Utils.UI.Forms.Display(d, ParentForm) = DialogResult.OK Then
            Return d.NewInspection
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The constructor is private, so only Prompt can create the dialog. Copy starts disabled until
    ''' the name box has non-blank text.
    ''' </summary>
    Private Sub New(ByVal CurrentlySelectedInspection As InspectionsRow)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Disable the Copy button...
        Me.btnCopy.Enabled = False
        ' Set the SourceInspection to the Inspection the user has currently selected...
        Me.SourceInspection = CurrentlySelectedInspection
    End Sub

#Region "Properties..."

    Private Property SourceInspection As InspectionsRow

    Private Property NewInspectionName As String
        Get
            ' Trimming means a name made only of spaces has length 0 and counts as empty.
            Return tbName.Text.Trim
        End Get
        Set(ByVal value As String)
            ' Assigning Text raises TextChanged, which checks again whether Copy should be
            ' enabled.
            tbName.Text = value.Trim
        End Set
    End Property

    Private _NewInspection As InspectionsRow
    Public Property NewInspection As InspectionsRow
        Get
            Return _NewInspection
        End Get
        Private Set(ByVal value As InspectionsRow)
            _NewInspection = value
        End Set
    End Property

#End Region

#Region "Control Handlers and related functions..."

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Me.CopyInspection()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName.TextChanged
        ' For example, typing "   " trims to length 0, so Copy stays disabled.
        Me.btnCopy.Enabled = (Me.NewInspectionName.Length <> 0)
    End Sub

    Private Sub rbAddendumReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAddendumReport.CheckedChanged
        ' The pictures and narratives choice is only read for an addendum copy, so the checkbox is
        ' enabled only while that option is selected.
        Me.ckbCopyPicsAndNarratives.Enabled = Me.rbAddendumReport.Checked
    End Sub

    Private Sub CopyInspection()
        If Me.NewInspectionName.Length = 0 Then
            MessageBox.Show("An Inspection must have a name. Please enter a name.", "Unable to Copy Inspection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        '
        If rbAddendumReport.Checked Then
            'Expand the new inspection name to include the date.
            NewInspectionName = NewInspectionName & String.Format(" - Addendum {0}", Today.Date.ToShortDateString)
        End If
        '
        'Make sure the name is not a duplicate...
        For Each i As InspectionsRow In Globals.MainInspectionsCollection.Rows
            ' For an addendum, the date suffix has already been added, so the expanded name is
            ' what gets compared. The comparison ignores case, so "Roof" clashes with "roof".
            If i.Name = NewInspectionName Then
                MessageBox.Show("The name you have selected is already in use.", "Name Not Unique", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Removes the date suffix so the text box shows the name the user typed before the
                ' check.
                NewInspectionName = NewInspectionName.Replace(String.Format(" - Addendum {0}", Today.Date.ToShortDateString), Nothing)
                tbName.Text = NewInspectionName
                Exit Sub
            End If
        Next
        ' Must choose an option...
        If Not rbAddendumReport.Checked AndAlso Not rbClearHdrInfo.Checked Then
            MessageBox.Show("You must select a copy option.", "Missing Copy Option", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The row exists now but is not part of the table until AddInspectionsRow is called below.
        Me.NewInspection = Globals.MainInspectionsCollection.CreateNewRow
        Dim CopyHeaderInfo As Boolean = rbAddendumReport.Checked
        ' The clear-header option always copies narratives and pictures. Only the addendum option
        ' lets the checkbox turn this off.
        Dim CopyNarrativesAndPictures As Boolean = True

        If Me.rbAddendumReport.Checked Then
            CopyNarrativesAndPictures = Me.ckbCopyPicsAndNarratives.Checked
            ' Copy the Header info from the Source Work Order to the new inspection...
            VFM = New BriroZo.DAL.VirtualColumns.VirtualFieldManager(Me.SourceInspection.VirtualColumnsXML)

        Else
            ' Clear the General Info from the Header...
            VFM = New BriroZo.DAL.VirtualColumns.VirtualFieldManager
            ' Starts from empty fields, then sets the three dates to the local clock.
            VFM.ClearAllFields()
            ' Defaut the DateCreated & DateOfInspection to the server's current date...
            VFM("DateCreated") = Now()
            VFM("DateOfInspection") = Now()
            VFM("DateLastOpened") = Now()
        End If
        ' Set the NotesTextBox contents to the VirtualField...
        VFM("Notes") = rtbNotes.Rtf
        '
        Dim row As InspectionsRow = Me.NewInspection
        row.Name = Me.NewInspectionName
        ' The XML is read after Notes is set, so the notes are included in the saved row.
        row.VirtualColumnsXML = VFM.XML
        row = Nothing
        '
        Globals.MainInspectionsCollection.DataTable.AddInspectionsRow(Me.NewInspection)
        '
        Try
            ' The row is saved before Copy is called, and Copy takes the new row's ID as its
            ' target.
            Common.DAL.Collections.IVCollectionBase.SaveItem(Me.NewInspection)
            Globals.MainInspectionsCollection.TableAdapter.Copy(Me.SourceInspection.ID, Me.NewInspection.ID, CopyHeaderInfo, CopyNarrativesAndPictures)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch dex As Exception When TypeOf dex Is System.Data.DataException OrElse TypeOf dex Is System.Data.SqlClient.SqlException
            'Remove the New inspection from the collection...
            Globals.MainInspectionsCollection.DataTable.Rows.Remove(Me.NewInspection)
            ' Cleared so that Prompt cannot return a row that was removed from the table.
            Me.NewInspection = Nothing
            ' Display the error message...
            Dim ErrType
            ' Any DataException subclass, such as ConstraintException, has a different type name
            ' and falls through to "Error".
            Select Case dex.GetType.Name
                Case "DataException" : ErrType = "Data Error"
                Case "SqlException" : ErrType = "SQL Error"
                Case Else : ErrType = "Error"
            End Select
            ' Report the Error to the User...
            Dim msg As String = String.Format("There was an error while copying the new inspection.{0}{0}{1}: {2}{0}{0}Would you like to try again?", vbCrLf, ErrType, dex.Message)
            ' Yes leaves the dialog open so the user can retry. No closes it with Cancel, and
            ' Prompt then returns Nothing.
            If MsgBox(msg, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, "Error Copying Inspection") = MsgBoxResult.No Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        Finally
            ' Runs on success, failure and retry, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
End Namespace
