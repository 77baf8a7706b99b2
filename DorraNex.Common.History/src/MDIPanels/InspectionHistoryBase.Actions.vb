' Lets the user create, edit, delete, back up and total the inspection history records shown in
' the grid, working on the shared collection _historyColl. Edit and delete first copy the selected
' grid row's ID into _historyColl.CurrentID, then branch on the row's Status: "History" rows are
' handled here and "Current" rows are sent elsewhere or refused. After a change, InitUI and
' ApplyFilter reload the view. EditInspection and both backup/restore members throw unless a
' derived panel overrides them. HistoryFilterData carries either the current filter fields or an
' unrestricted default to the backup.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BriroZo.ActiveReports.Enumerations
Imports DorraNex.Common
Imports DorraNex.Common.History.DAL
Imports DorraNex.Common.History.Printing

Namespace MDIPanels
    Partial Public Class InspectionHistoryBase
        Inherits DorraNex.Common.MDIPanels.MDIPanel
#Region "Member Variables"
#End Region
#Region "Generated Code..."

#End Region

        ''' <summary>
        ''' Sums every loaded row into paid and outstanding buckets. A row counts as paid only when
        ''' DatePaid is set. Example: untaxed 20, pre-tax 100, rate 0.05 gives fees 120 and tax 5.
        ''' </summary>
        Private Sub UpdateTotals()
            Dim totTotalDistance As Single, totFeesPaid As Decimal = 0.0, totFeesOutstanding As Decimal = 0.0
            Dim totTaxesPaid As Decimal = 0.0, totTaxesOutstanding As Decimal = 0.0
            Dim row As InspectionHistoryAccess.InspectionHistoryRow
            totTotalDistance = 0.0

            For Each row In _historyColl.Rows
                With row
                    If (.IsDatePaidNull()) Then
                        ' Fees are the untaxed part plus the pre-tax part, and tax applies only to
                        ' the pre-tax part.
                        totFeesOutstanding += .UntaxedAmount + .PreTaxAmount
                        totTaxesOutstanding += .PreTaxAmount * .TaxRate
                    Else
                        totFeesPaid += .UntaxedAmount + .PreTaxAmount
                        totTaxesPaid += .PreTaxAmount * .TaxRate
                    End If

                    ' Rows with no distance add nothing, so they do not turn the distance total
                    ' into null.
                    If Not (.IsDistanceNull()) Then
                        totTotalDistance += .Distance
                    End If
                End With
            Next

            tbTotalFeesPaid.Text = FormatCurrency(totFeesPaid)
            tbTotalTaxesPaid.Text = FormatCurrency(totTaxesPaid)
            tbTotalPaid.Text = FormatCurrency(totFeesPaid + totTaxesPaid)
            tbTotalFeesOutstanding.Text = FormatCurrency(totFeesOutstanding)
            tbTotalTaxesOutstanding.Text = FormatCurrency(totTaxesOutstanding)
            tbTotalOutstanding.Text = FormatCurrency(totFeesOutstanding + totTaxesOutstanding)

            ' Each grand total is the sum of the paid and outstanding buckets, so paid plus
            ' outstanding always equals the total shown.
            tbTotalFees.Text = FormatCurrency(totFeesPaid + totFeesOutstanding)
            tbTotalTaxes.Text = FormatCurrency(totTaxesPaid + totTaxesOutstanding)

            tbTotalFeesAndTaxes.Text = FormatCurrency(totFeesPaid + totFeesOutstanding + totTaxesPaid + totTaxesOutstanding)
            tbTotalDistance.Text = Format(totTotalDistance, "#,0.00")
        End Sub

        Private Sub DisplayGroupHeader()
            ' For 12 loaded rows the caption reads "Inspection History - 12 records found."
            GroupBoxBase.Text = ("Inspection History - " + _historyColl.Count.ToString() + " records found.")
        End Sub

        Private Sub CreateHistory()
            Dim inspHist As String = InputBox("Enter a new name for the inspection history:", "Create Inspection History")
            ' Cancel and an empty entry both return an empty string, so no row is created in
            ' either case.
            If String.IsNullOrEmpty(inspHist) Then Return
            Dim newHist As InspectionHistoryAccess.InspectionHistoryRow = _historyColl.CreateNewRow()
            newHist.Name = inspHist
            ' The dialog's result is kept in the shared _res field, and the view is reloaded only
            ' on OK.
            _res = InspectionHistoryInfoDialog.Display(newHist, DorraNex.Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OkCancel, BriroZo.Enums.EditModeEnum.CreateNew, Nothing)
            If _res = DialogResult.OK Then
                MsgBox("Inspection History record created.", MsgBoxStyle.Exclamation, "Create Inspection History")
                InitUI()
                ApplyFilter()
            End If
        End Sub

        Private Sub EditHistory()
            ' CurrentID must be set first, because the "History" branch edits
            ' _historyColl.CurrentRow.
            _historyColl.CurrentID = dgvInspectionHistory.CurrentRow.Cells("ID").Value
            Dim histStatus As Object = dgvInspectionHistory.CurrentRow.Cells("Status").Value
            If (histStatus = "History") Then
                InspectionHistoryInfoDialog.Display(_historyColl.CurrentRow, DorraNex.Common.Forms.BaseForms.ItemEditDialogBase.DialogButtonMode.OkCancel, BriroZo.Enums.EditModeEnum.Edit, Nothing)
            ElseIf (histStatus = "Current") Then
                ' "Current" rows are edited through the derived panel, using the grid's
                ' InspectionID rather than the history ID.
                Call EditInspection(dgvInspectionHistory.CurrentRow.Cells("InspectionID").Value)
            Else
                MsgBox("EditHistory(): Unrecognized History Status")
            End If
            ' The view is reloaded whatever the dialog returned.
            InitUI()
            ApplyFilter()
        End Sub

        Protected Overridable Sub EditInspection(ByVal inspID As Integer)
            ' Throws unless a derived panel overrides it.
            Throw New BriroZo.Exceptions.MustOverrideMemberException("EditInspection", "InspectionHistoryBase")
        End Sub

        Private Sub DeleteHistory()
            If dgvInspectionHistory.CurrentRow Is Nothing Then
                MsgBox("Please select an inspection to delete.", MsgBoxStyle.Exclamation)
                Return
            End If
            ' Selects the row in the collection, because SimpleDelete works on the collection's
            ' current row.
            _historyColl.CurrentID = dgvInspectionHistory.CurrentRow.Cells("ID").Value
            Dim histStatus As Object = dgvInspectionHistory.CurrentRow.Cells("Status").Value
            If (histStatus = "History") Then
                ' Only "History" rows can be deleted from here, and the "Name" column is handed to
                ' SimpleDelete.
                SimpleDelete(_historyColl, BriroZo.Enums.DeleteTypeEnum.Delete, "Name")
                MsgBox("Inspection History record deleted.", MsgBoxStyle.Exclamation, "Delete Inspection History")
            ElseIf (histStatus = "Current") Then
                MsgBox("Cannot delete current inspection.  Deleting a current inspection must be done from the main menu.")
            Else
                MsgBox("DeleteHistory(): Unrecognized History Status")
            End If
            ApplyFilter()
        End Sub

        Protected Sub ShowAll()
            ' Reloads the table with Nothing for every filter argument, then resets the date
            ' filter, caption and totals to match.
            _historyColl.TableAdapter.FillByFilter(_historyColl.DataTable, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            InitDateFilter()
            DisplayGroupHeader()
            UpdateTotals()
        End Sub

        Private Sub BackupInspectionHistory()
            Dim histFilterData As HistoryFilterData = Nothing
            Dim res As MsgBoxResult
            ' Yes backs up the whole history, No backs up only the rows matching the current
            ' filter fields, and Cancel stops.
            res = MsgBox("Do you want to backup the entire Inspection History?" + vbCrLf + vbCrLf + "Select Yes to backup the entire History." + vbCrLf + "Select No to backup the currently filtered History.", MsgBoxStyle.YesNoCancel, "Backup Inspection History")
            If (res = MsgBoxResult.Cancel) Then
                Return
            ElseIf (res = MsgBoxResult.Yes) Then
                histFilterData = New HistoryFilterData()
            ElseIf (res = MsgBoxResult.No) Then
                histFilterData = New HistoryFilterData(cbFindByInspectionName.Text.Trim(), cbFindByInspectionCity.Text.Trim(), cbFindByInspectionState.Text.Trim(), cbFindByInspectionZip.Text.Trim(), tbClientName.Text.Trim(), tbContact.Text.Trim(), tbInspector.Text.Trim(), dtpStartDate.Value.Date, dtpEndDate.Value.Date)
            End If


            ' The success message appears only when the overriding backup returns True.
            If (BackupInspectionHistory(histFilterData)) Then
                MsgBox("Inspection History was backed up successfully.", MsgBoxStyle.Exclamation, "Backup History")
            End If
        End Sub

        Protected Overridable Function BackupInspectionHistory(ByVal histFilterData As HistoryFilterData) As Boolean
            Throw New BriroZo.Exceptions.MustOverrideMemberException("BackupInspectionHistory", "InspectionHistoryBase")
        End Function

        Protected Overridable Sub RestoreInspectionHistory()
            Throw New BriroZo.Exceptions.MustOverrideMemberException("BackupInspectionHistory", "InspectionHistoryBase")
        End Sub

        ''' <summary>
        ''' Holds the filter criteria for a backup. A field set to Nothing marks that criterion as
        ''' unset.
        ''' </summary>
        Public Class HistoryFilterData
            Public _FindByName As String
            Public _FindByCity As String
            Public _FindByState As String
            Public _FindByZip As String
            Public _FindByClientName As String
            Public _FindByContact As String
            Public _FindByInspector As String
            Public _startDate As DateTime
            Public _endDate As DateTime

            Public Sub New()
                Init()
            End Sub

            ''' <summary>
            ''' Every string argument must be non-null, because its Length is read below.
            ''' </summary>
            Public Sub New(ByVal name As String, _
                           ByVal city As String, _
                           ByVal state As String, _
                           ByVal zip As String, _
                           ByVal clientName As String, _
                           ByVal contact As String, _
                           ByVal inspector As String, _
                           ByVal startDate As DateTime, _
                           ByVal endDate As DateTime)
                _FindByName = name
                _FindByCity = city
                _FindByState = state
                _FindByZip = zip
                _FindByClientName = clientName
                _FindByContact = contact
                _FindByInspector = inspector
                _startDate = startDate
                _endDate = endDate
                ' Blank entries become Nothing, so an empty filter box matches the parameterless
                ' constructor's unset state.
                If (_FindByName.Length = 0) Then
                    _FindByName = Nothing
                End If
                If (_FindByCity.Length = 0) Then
                    _FindByCity = Nothing
                End If
                If (_FindByState.Length = 0) Then
                    _FindByState = Nothing
                End If
                If (_FindByZip.Length = 0) Then
                    _FindByZip = Nothing
                End If
                If (_FindByClientName.Length = 0) Then
                    _FindByClientName = Nothing
                End If
                If (_FindByContact.Length = 0) Then
                    _FindByContact = Nothing
                End If
                If (_FindByInspector.Length = 0) Then
                    _FindByInspector = Nothing
                End If
            End Sub

            Public Sub Init()
                _FindByName = Nothing
                _FindByCity = Nothing
                _FindByState = Nothing
                _FindByZip = Nothing
                _FindByClientName = Nothing
                _FindByContact = Nothing
                _FindByInspector = Nothing
                ' Date.MinValue is 1 January 0001, so adding 1999 years gives 1 January 2000 as
                ' the default start.
                _startDate = Date.MinValue.AddYears(1999)
                _endDate = Date.MaxValue
            End Sub
        End Class
    End Class
End Namespace
