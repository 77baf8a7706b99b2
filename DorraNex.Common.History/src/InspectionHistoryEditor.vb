' Binds one inspection history row to a form of text boxes, pickers and child editors, and writes
' the edited values back. LoadFrom fills every control from the row, or clears them when the row
' is Nothing. SaveTo copies the control values into a row and turns blank or unchecked fields into
' database nulls. The billing boxes keep their last accepted text, recorded when the billing tab
' is entered and after each valid entry, so Validating can restore it when invalid input is
' discarded. Any field change sets the shared dirty flag, and billing edits also recompute the
' total fees through ExtractNumber and CalculateTotal.
Imports BriroZo
Imports DorraNex.Common

Public Class InspectionHistoryEditor

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Links the dirty state managers of the address editor and the inspectors and contacts
        ' lists to this form's manager.
        With DirtyStateManager
            .Link(Me.InspectionAddressEditor.DirtyStateManager)
            .Link(Me.plInspectors.DirtyStateManager)
            .Link(Me.plContacts.DirtyStateManager)
        End With

    End Sub

    ''' <summary>
    ''' Last accepted text of the tax rate, taxed and untaxed boxes. It is written when the billing
    ''' tab is entered and when a box passes validation, and copied back into the box when invalid
    ''' input is discarded.
    ''' </summary>
    Private _prevTaxRateText As String
    Private _prevPreTaxAmountText As String
    Private _prevUntaxedAmountText As String

    Private Property prop_prevTaxRateText() As String
        Get
            Return _prevTaxRateText
        End Get
        Set(ByVal value As String)
            _prevTaxRateText = value
        End Set
    End Property

    Private Property prop_prevPreTaxAmountText() As String
        Get
            Return _prevPreTaxAmountText
        End Get
        Set(ByVal value As String)
            _prevPreTaxAmountText = value
        End Set
    End Property

    Private Property prop_prevUntaxedAmountText() As String
        Get
            Return _prevUntaxedAmountText
        End Get
        Set(ByVal value As String)
            _prevUntaxedAmountText = value
        End Set
    End Property

    Const c_ERR_LBL As String = "Attention"
    Const c_ERR_MSG As String = "{0} contains invalid input. Discard changes?"
    ''' <summary>
    ''' Accepts an optional minus, a leading digit, then plain digits or comma groups of exactly
    ''' three digits, then an optional decimal part. For example "1,234.50" and "0.08" match, while
    ''' "1,23", ".5" and "$10" fail.
    ''' </summary>
    Const c_BASIC_REGEX As String = "^-?\d(?:(?:,\d{3})|\d)*(?:\.\d+)?$"

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Me.InitUI()
    End Sub

    Private Sub TextBoxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbInspectionName.TextChanged, tbClientName.TextChanged, EditBoxNotes.TextChanged
        Me.DirtyStateManager.IsDirty = True
    End Sub

    Private Sub dtpDateOfInspection_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDateOfInspection.ValueChanged, dtpDatePaid.ValueChanged
        Me.DirtyStateManager.IsDirty = True
    End Sub

    Private Sub CheckBoxDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInvoicePaid.CheckedChanged
        Me.DirtyStateManager.IsDirty = True
        ' The date paid picker is usable only while the invoice is marked paid, and SaveTo stores
        ' its value only in that case.
        If sender.Equals(cbInvoicePaid) Then
            If Not cbInvoicePaid.Checked Then
                Me.dtpDatePaid.Enabled = False
            Else
                Me.dtpDatePaid.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any billing edit recomputes the total before marking the form dirty, so the total box
    ''' follows each keystroke even while the text is not yet a valid number.
    ''' </summary>
    Private Sub tbUntaxedAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTaxedAmount.TextChanged, tbTaxRate.TextChanged, tbUntaxedAmount.TextChanged
        Me.UpdateTotalFees()
        Me.DirtyStateManager.IsDirty = True
    End Sub


    Private Sub TextBox_Validating(ByVal Sender As Object, _
                            ByVal E As System.ComponentModel.CancelEventArgs) _
                            Handles tbTaxedAmount.Validating, tbTaxRate.Validating, tbUntaxedAmount.Validating
        Dim tbx As TextBox = CType(Sender, TextBox)
        Dim errMsg As String
        Dim expression As String

        ' An empty text box needs no validation

        E.Cancel = Not ((tbx.Text Is Nothing) OrElse (tbx.Text.Trim.Length <= 0))

        ' E.Cancel is True here only when the box holds non-blank text, so blank or
        ' whitespace-only boxes leave the handler with nothing cancelled.
        If Not E.Cancel Then Exit Sub

        expression = c_BASIC_REGEX
        If Sender Is Me.tbTaxRate Then
            expression = c_BASIC_REGEX
        End If
        ' The trimmed text is matched, so surrounding spaces pass the check, but the untrimmed
        ' text is what gets stored as the last accepted value below.
        E.Cancel = (Not System.Text.RegularExpressions.Regex.Match(tbx.Text.Trim, expression).Success)
        If Not E.Cancel Then
            Select Case True
                Case (Sender Is Me.tbTaxRate)
                    Me.prop_prevTaxRateText = tbx.Text
                Case (Sender Is Me.tbTaxedAmount)
                    Me.prop_prevPreTaxAmountText = tbx.Text
                Case (Sender Is Me.tbUntaxedAmount)
                    Me.prop_prevUntaxedAmountText = tbx.Text
            End Select

            Exit Sub
        End If

        ' Cancel the event, or restore the previous value if the 
        '      invalid input is discarded
        errMsg = String.Format(c_ERR_MSG, tbx.Tag)
        ' The box's Tag supplies the field name in the message. Choosing Cancel keeps E.Cancel
        ' True, so focus stays in the box with the invalid text. Choosing OK lets focus leave and
        ' puts the last accepted text back.
        E.Cancel = ((MessageBox.Show(errMsg, c_ERR_LBL, _
                     MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) _
                     ) = DialogResult.Cancel)
        If Not E.Cancel Then
            Select Case True
                Case (Sender Is Me.tbTaxRate)
                    tbx.Text = Me.prop_prevTaxRateText
                Case (Sender Is Me.tbTaxedAmount)
                    tbx.Text = Me.prop_prevPreTaxAmountText
                Case (Sender Is Me.tbUntaxedAmount)
                    tbx.Text = Me.prop_prevUntaxedAmountText
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Snapshots the trimmed billing texts on entering the tab, which gives Validating a value to
    ''' restore even before any entry on this tab has been validated.
    ''' </summary>
    Private Sub tabPageBilling_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabPageBilling.Enter
        Me.prop_prevTaxRateText = Me.tbTaxRate.Text.Trim
        Me.prop_prevPreTaxAmountText = Me.tbTaxedAmount.Text.Trim
        Me.prop_prevUntaxedAmountText = Me.tbUntaxedAmount.Text.Trim
    End Sub

    Private Sub InitUI()
        With Me.grpDistance
            ' The group box's designer text acts as a format string, and its {0} receives the
            ' plural distance unit name.
            .Text = String.Format(.Text, Formatters.DistanceUnitsPlural)
        End With

        ' The global inspector and contact collections are read only when IsRunTime is true; their
        ' Name fields fill the pickers' preset item text.
        If BriroZo.Utils.Development.IsRunTime Then
            Me.plInspectors.PresetItemText = Globals.MainInspectorsCollection.GetFieldAsTextBlock("Name")
            Me.plContacts.PresetItemText = Globals.MasterContactsCollection.GetFieldAsTextBlock("Name")
        End If
    End Sub

    Public Sub LoadFrom(ByVal Inspection As InspectionHistoryAccess.InspectionHistoryRow, ByVal EditMode As BriroZo.Enums.EditModeEnum)
        Dim TotalFees As Decimal

        ' In Edit mode the dirty manager is disabled while controls are filled, because each fill
        ' fires the change handlers that set IsDirty. In Add mode it stays enabled. The manager is
        ' re-enabled at the end whatever the mode.
        Select Case EditMode
            Case BriroZo.Enums.EditModeEnum.Add : DirtyStateManager.Enabled = True
            Case BriroZo.Enums.EditModeEnum.Edit : DirtyStateManager.Enabled = False
        End Select

        If Inspection Is Nothing Then
            'Inspection information fields.
            Me.tbInspectionName.Text = String.Empty
            Me.InspectionAddressEditor.Clear()
            Me.plInspectors.SelectedItems = Nothing
            Me.dbDistance.Distance = Nothing

            'Client information fields.
            Me.tbClientName.Text = String.Empty
            Me.plContacts.SelectedItems = Nothing

            'Notes 
            Me.EditBoxNotes.Text = String.Empty

            'Billing fields.
            Me.tbUntaxedAmount.Text = String.Empty
            Me.tbTaxedAmount.Text = String.Empty
            Me.tbTaxRate.Text = String.Empty
            ' Cleared after the billing boxes because emptying each of them runs UpdateTotalFees.
            ' That would otherwise leave a zero total formatted as currency, since ExtractNumber
            ' returns 0 for empty text.
            Me.tbTotalFees.Text = String.Empty

            Me.cbInvoicePaid.Checked = False
            Me.dtpDatePaid.Enabled = False

        Else
            With Inspection

                'Inspection information fields.
                Me.tbInspectionName.Text = .Name
                Me.InspectionAddressEditor.LoadFrom(Inspection.InspectionAddress)
                ' A null inspection date falls back to today.
                If Not .IsDateOfInspectionNull Then Me.dtpDateOfInspection.Value = .DateOfInspection Else Me.dtpDateOfInspection.Value = Date.Today
                If Not .IsInspectorsNull Then Me.plInspectors.SelectedItemText = .Inspectors Else Me.plInspectors.SelectedItems = Nothing

                If .IsDistanceNull Then
                    Me.dbDistance.Distance = Nothing
                Else
                    Me.dbDistance.Distance = .Distance
                End If


                If (.IsClientNameNull) Then
                    Me.tbClientName.Text = String.Empty
                Else
                    Me.tbClientName.Text = .ClientName
                End If

                If Not .IsContactsNull Then Me.plContacts.SelectedItemText = .Contacts Else Me.plContacts.SelectedItems = Nothing

                'Notes 
                If Not .IsNotesNull Then Me.EditBoxNotes.RichText = .Notes Else Me.EditBoxNotes.Text = String.Empty

                'Billing fields.
                Me.tbUntaxedAmount.Text = .UntaxedAmount.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Me.tbTaxedAmount.Text = .PreTaxAmount.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Me.tbTaxRate.Text = .TaxRate.ToString(System.Globalization.CultureInfo.InvariantCulture)


                ' Computed from the row's own values rather than the box texts. Example: pre-tax
                ' 100, tax rate 0.08 and untaxed 20 give 8 + 100 + 20 = 128.
                TotalFees = Me.CalculateTotal(Inspection.PreTaxAmount, Inspection.UntaxedAmount, Inspection.TaxRate)
                Me.tbTotalFees.Text = FormatCurrency(TotalFees)

                If .IsDatePaidNull Then
                    Me.cbInvoicePaid.Checked = False
                    Me.dtpDatePaid.Enabled = False
                Else
                    Me.cbInvoicePaid.Checked = True
                    Me.dtpDatePaid.Enabled = True
                    ' A null DatePaid leaves the picker's previous value in place and only
                    ' disables it.
                    Me.dtpDatePaid.Value = .DatePaid
                End If

            End With
        End If

        Me.DirtyStateManager.Enabled = True

    End Sub

    Public Sub SaveTo(ByVal Inspection As InspectionHistoryAccess.InspectionHistoryRow)

        With Inspection
            'Inspection information fields.
            .Name = Me.tbInspectionName.Text
            Me.InspectionAddressEditor.SaveTo(Inspection.InspectionAddress)
            .DateOfInspection = Me.dtpDateOfInspection.Value
            .Inspectors = Me.plInspectors.SelectedItemText

            ' A Nothing distance from the box becomes a database null rather than zero.
            Dim dist As Nullable(Of Single) = Me.dbDistance.Distance
            If dist.HasValue Then
                .Distance = dist.Value
            Else
                .SetDistanceNull()
            End If

            ' Blank or whitespace-only client names are stored as null; others are stored trimmed.
            If Me.tbClientName.Text.Trim.Length = 0 Then
                .SetClientNameNull()
            Else
                .ClientName = Me.tbClientName.Text.Trim
            End If

            .Contacts = Me.plContacts.SelectedItemText

            'Notes fields
            .Notes = Me.EditBoxNotes.RichText

            'Billing fields.

            .TaxRate = Me.ExtractNumber(tbTaxRate.Text)
            ' Billing values come from ExtractNumber, so stray characters are dropped and
            ' unparsable text is saved as 0. The Single result is converted to Decimal for the
            ' amount columns.
            .PreTaxAmount = CType(Me.ExtractNumber(tbTaxedAmount.Text), Decimal)
            .UntaxedAmount = CType(Me.ExtractNumber(tbUntaxedAmount.Text), Decimal)

            If Me.cbInvoicePaid.Checked Then
                ' Only the date part is kept, which drops any time of day the picker carries.
                .DatePaid = Me.dtpDatePaid.Value.Date
            Else
                .SetDatePaidNull()

            End If
        End With


    End Sub
    ''' <summary>
    ''' Succeeds only when the inspection name check succeeds; no other field is checked.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Return ValidateInspectionName()
    End Function
    Private Function ValidateInspectionName() As Boolean
        If Me.tbInspectionName.Text.Trim.Length = 0 Then
            MsgBox("Inspection Name is required", MsgBoxStyle.Exclamation, "Error")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads all three billing boxes through ExtractNumber on every call. If any conversion throws,
    ''' the total box shows "--" instead of an amount.
    ''' </summary>
    Private Sub UpdateTotalFees()
        Dim UntaxedAmount, TaxedAmount As Decimal
        Dim TaxRate As Double
        Dim TotalFees As Decimal

        Try
            TaxedAmount = CType(Me.ExtractNumber(tbTaxedAmount.Text), Decimal)
            UntaxedAmount = CType(Me.ExtractNumber(tbUntaxedAmount.Text), Decimal)
            TaxRate = Me.ExtractNumber(tbTaxRate.Text)


            TotalFees = Me.CalculateTotal(TaxedAmount, UntaxedAmount, TaxRate)
            Me.tbTotalFees.Text = FormatCurrency(TotalFees)


        Catch ex As Exception
            Me.tbTotalFees.Text = "--"
        End Try

    End Sub

    Private Function CalculateTotal(ByVal PreTaxAmount As Decimal, ByVal UntaxedAmount As Decimal, ByVal TaxRate As Double) As Decimal

        ' Total is pre-tax plus pre-tax times rate plus untaxed, computed in Double and converted
        ' back to Decimal. For example, 200 at rate 0.05 plus 30 untaxed gives 10 + 200 + 30 =
        ' 240.
        CalculateTotal = CType((CType(PreTaxAmount, System.Double) * TaxRate) + CType(PreTaxAmount, System.Double) + CType(UntaxedAmount, System.Double), System.Decimal)
    End Function

    ''' <summary>
    ''' Keeps only digits, the period and a leading minus sign, then parses the result with
    ''' invariant culture. Example: "$1,234.50" becomes "1234.50" and returns 1234.5, and "12-3"
    ''' becomes "123". Text with no digits or with two periods fails to parse and returns 0.
    ''' </summary>
    Private Function ExtractNumber(ByVal Value As String) As Single
        Dim aChar As Char
        Dim sb As New System.Text.StringBuilder
        Dim DecimalPoint As Char
        Dim i As Integer



        ' The period is fixed rather than taken from the current culture. This matches the
        ' invariant-culture parse below and the invariant text that LoadFrom writes into the
        ' billing boxes.
        DecimalPoint = "."c

        For i = 0 To Value.Length - 1
            aChar = Value.Chars(i)

            Select Case aChar
                Case "0"c To "9"c, DecimalPoint : sb.Append(aChar)
                Case "-"c
                    'Note if a negative number exists, the "-" sign must be first in the 
                    'string. A "-" which follows the first character is ignored.
                    If sb.Length = 0 Then sb.Append(aChar)
            End Select
        Next
        Try
            ExtractNumber = Single.Parse(sb.ToString, System.Globalization.CultureInfo.InvariantCulture)
        Catch
            ExtractNumber = 0.0
        End Try

    End Function
End Class
