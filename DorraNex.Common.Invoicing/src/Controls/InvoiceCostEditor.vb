' Edits the cost side of an invoice (invoice number, tax rate, pre-tax and untaxed amounts,
' payment tracking) and shows a computed grand total. LoadFrom fills the text boxes from a
' CostInfo, and SaveTo writes them back. The Invoice field decides the mode: when a database
' invoice row is attached, the fields are read-only and the button opens the invoice editor
' dialog. When no row is attached, the button creates a new row from the current values and the
' stored contact. Text changes recompute the total and mark the control dirty, and validation
' offers to revert bad numbers to the last loaded values.
Imports DorraNex.Common.Invoicing.Objects
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Invoicing.DAL.InvoiceAccess
Imports DorraNex.Common.Invoicing.Forms
Imports DorraNex.Common.DAL.Collections
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace Controls
Public Class InvoiceCostEditor
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Const c_ERR_LBL As String = "Attention"
    Private Const c_ERR_MSG As String = "{0} contains invalid input. Discard changes?"
    ''' <summary>
    ''' Optional minus sign, a leading digit, then single digits or comma groups of exactly three,
    ''' then an optional fraction; "1,234.50" matches, while "1,23" and ".5" do not.
    ''' </summary>
    Private Const c_BASIC_REGEX As String = "^-?\d(?:(?:,\d{3})|\d)*(?:\.\d+)?$"
    Private ReadOnly Invoices As InvoicesCollection = Globals.MainInvoicesCollection
    ''' <summary>
    ''' Nothing means no invoice is attached, which keeps the inputs editable and switches the
    ''' button to creation.
    ''' </summary>
    Private Invoice As InvoicesRow
    ''' <summary>
    ''' The CostInfo passed to the last LoadFrom call; validation restores its values when the user
    ''' discards invalid input.
    ''' </summary>
    Private OrigCost As CostInfo
    ''' <summary>
    ''' Copied into the new row by CreateInvoice; callers that reload after the dialog pass Nothing
    ''' here.
    ''' </summary>
    Private Contact As ContactInfo

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        DirtyStateManager.Link(pteMain.DirtyStateManager)
    End Sub

    Private Sub UpdateUI()
        Dim fIsReadOnly As Boolean

        CalculateTotal()

        ' Any attached invoice locks the fields, so changes go through the invoice editor dialog
        ' instead.
        fIsReadOnly = (Invoice IsNot Nothing)

        pteMain.ReadOnly = fIsReadOnly
        txtInvoiceNumber.ReadOnly = fIsReadOnly
        txtTaxRate.ReadOnly = fIsReadOnly
        txtPreTaxTotal.ReadOnly = fIsReadOnly
        txtUntaxedTotal.ReadOnly = fIsReadOnly

        lblReadOnly.Visible = fIsReadOnly

        btnUpdate.Text = IIf(fIsReadOnly, "Edit Invoice...", "Create Invoice...")

        ' Deleting needs an attached row; with Invoice Nothing, DeleteInvoice would dereference
        ' nothing.
        btnDelete.Enabled = fIsReadOnly
    End Sub

    ''' <summary>
    ''' Computes pre-tax × rate + pre-tax + untaxed, for example 100 × 0.08 + 100 + 20 = 128.00; any
    ''' parse failure leaves the total at 0 and shows "0.00".
    ''' </summary>
    Private Sub CalculateTotal()
        Dim decGrandTotal As Decimal = 0

        Try

            Dim pretaxtotal As Decimal = Decimal.Parse(txtPreTaxTotal.Text.Trim)
            Dim untaxedTotal As Decimal = Decimal.Parse(txtUntaxedTotal.Text.Trim)
            Dim TaxRate As Double = Double.Parse(txtTaxRate.Text.Trim)

            decGrandTotal = CDec((Convert.ToDouble(pretaxtotal) * TaxRate) + Convert.ToDouble(pretaxtotal) + Convert.ToDouble(untaxedTotal))


        Catch
            ' Do NOT bother the user
        End Try

        txtGrandTotal.Text = String.Format("{0:F2}", decGrandTotal)
    End Sub

    Private Sub CreateInvoice()
        Dim DlgRes As DialogResult

        ' The new row is held in Invoice before the dialog opens, so the dialog edits this same
        ' object.
        Invoice = Invoices.CreateNewRow()
        Invoice.InvoiceNumber = txtInvoiceNumber.Text
        ' Empty inputs become zero; other text relies on implicit conversion to the property
        ' types.
        Invoice.Cost.TaxRate = IIf(String.IsNullOrEmpty(txtTaxRate.Text), 0, txtTaxRate.Text)
        Invoice.Cost.PreTaxAmount = IIf(String.IsNullOrEmpty(txtPreTaxTotal.Text), CDec(0), txtPreTaxTotal.Text)
        Invoice.Cost.UntaxedAmount = IIf(String.IsNullOrEmpty(txtUntaxedTotal.Text), CDec(0), txtUntaxedTotal.Text)
        pteMain.SaveTo(Invoice.Cost.Payment)

        If Contact IsNot Nothing Then
            With Invoice.Contact
                .Name = Contact.Name
                .Photo = Contact.Photo
                .Company = Contact.Company
                .JobTitle = Contact.JobTitle
                .Email1 = Contact.Email1
                .Email2 = Contact.Email2
                .PhoneBusiness = Contact.PhoneBusiness
                .PhoneFax = Contact.PhoneFax
                .PhoneHome = Contact.PhoneHome
                .PhoneMobile = Contact.PhoneMobile
                .PhoneOther = Contact.PhoneOther
                .Address.Street = Contact.Address.Street
                .Address.City = Contact.Address.City
                .Address.State = Contact.Address.State
                .Address.Zip = Contact.Address.Zip
            End With
        End If


        DlgRes = InvoiceEditorDialog.Display(Invoice)

        Select Case DlgRes
            Case DialogResult.OK
                ' Reloads from the saved row's cost so the text boxes show whatever the dialog
                ' changed.
                LoadFrom(Invoice.Cost, Nothing)
            Case DialogResult.Cancel
                ' Dropping the reference returns the control to creation mode.
                Invoice = Nothing
        End Select
    End Sub

    Private Sub DeleteInvoice()
        If MsgBox("This can NOT be undone. Continue?", MsgBoxStyle.YesNo, "Confirmation Required") = MsgBoxResult.Yes Then
            Invoice.Delete()
            ' Delete only marks the row; the adapter Update writes the deletion to the database.
            Invoices.TableAdapter.Update(Invoice)
            ' Clearing the reference makes the caller's UpdateUI unlock the fields.
            Invoice = Nothing
        End If
    End Sub

    Public Sub LoadFrom(ByVal Cost As CostInfo, ByVal Contact As ContactInfo)
        'Disable dirty state manager
        DirtyStateManager.Enabled = False

        Me.Contact = Contact
        OrigCost = Cost

        ' The values shown are the ones validation later restores, formatted with three decimals
        ' for the rate and two for the amounts.
        With OrigCost
            txtInvoiceNumber.Text = .InvoiceNumber
            txtTaxRate.Text = .TaxRate.ToString("F3")
            txtPreTaxTotal.Text = .PreTaxAmount.ToString("F2")
            txtUntaxedTotal.Text = .UntaxedAmount.ToString("F2")
            pteMain.LoadFrom(.Payment)

            'We are calling LoadFrom each time the Service_Cost_Change event is called.
            'This happens for different reasons.
            '1. User modifies Cost data
            '2. User modifies list of invoices
            'Therefore, we can't just trust .InvoiceID
            If Invoice Is Nothing AndAlso .InvoiceID.HasValue Then
                If Invoices.TableAdapter.GetDataByID(.InvoiceID.Value).Rows.Count > 0 Then
                    Invoices.LoadByID(.InvoiceID.Value)
                    Invoice = Invoices.CurrentRow
                Else
                    'Invoice .InvoiceID no longer exists in database
                    'Update InvoiceCostEditor.OrigCost
                    '(to avoid calling PaymentTrackingEditor.LoadFrom in future Service_Cost_Change event call
                    .InvoiceID = Nothing
                End If
            End If

        End With
        UpdateUI()

        'Restore dirty state manager
        DirtyStateManager.Enabled = True
    End Sub

    Public Sub SaveTo(ByVal Cost As CostInfo)
        With Cost
            ' Cleared first so the cost ends up unlinked whenever no invoice is attached.
            .InvoiceID = Nothing
            If Invoice IsNot Nothing Then .InvoiceID = Invoice.ID
            .InvoiceNumber = txtInvoiceNumber.Text
            .TaxRate = IIf(String.IsNullOrEmpty(txtTaxRate.Text), 0, txtTaxRate.Text)
            .PreTaxAmount = IIf(String.IsNullOrEmpty(txtPreTaxTotal.Text), CDec(0), txtPreTaxTotal.Text)
            .UntaxedAmount = IIf(String.IsNullOrEmpty(txtUntaxedTotal.Text), CDec(0), txtUntaxedTotal.Text)
            pteMain.SaveTo(Cost.Payment)
        End With
    End Sub

    ''' <summary>
    ''' Either branch ends with UpdateUI, so the lock state and button text always follow the
    ''' current Invoice after a click.
    ''' </summary>
    Private Sub Button_Click(ByVal Sender As Object, ByVal E As EventArgs) _
    Handles btnUpdate.Click, btnDelete.Click
        ' This sub routine handles BOTH btnUpdate.Click, btnDelete.Click
        Select Case True
            Case Sender Is btnDelete
                DeleteInvoice()
            Case Sender Is btnUpdate
                Dim fCreateInvoice As Boolean

                fCreateInvoice = (Invoice Is Nothing)

                If fCreateInvoice Then
                    CreateInvoice()
                Else
                    ' The dialog edits the attached row; only OK refreshes the text boxes from it.
                    If InvoiceEditorDialog.Display(Invoice) = DialogResult.OK Then
                        LoadFrom(Invoice.Cost, Nothing)
                    End If
                End If
        End Select

        UpdateUI()
    End Sub

    Private Sub TextBox_TextChanged(ByVal Sender As Object, ByVal E As EventArgs) _
    Handles txtInvoiceNumber.TextChanged, txtPreTaxTotal.TextChanged, txtTaxRate.TextChanged, txtUntaxedTotal.TextChanged
        ' The invoice number does not feed the total, so only the numeric boxes recalculate; all
        ' four still set the dirty flag.
        If Sender IsNot txtInvoiceNumber Then
            CalculateTotal()
        End If

        DirtyStateManager.IsDirty = True
    End Sub

    ''' <summary>
    ''' E.Cancel is reused as a step flag: an empty box passes, a box matching the number pattern
    ''' passes, and only invalid text reaches the prompt.
    ''' </summary>
    Private Sub TextBox_Validating(ByVal Sender As Object, ByVal E As CancelEventArgs) _
    Handles txtPreTaxTotal.Validating, txtTaxRate.Validating, txtUntaxedTotal.Validating
        Dim sMsg As String
        Dim sReg As String
        Dim txtBox As TextBox = DirectCast(Sender, TextBox)

        ' Check if TextBox is empty (E.Cancel = True: StringLength > 0)
        E.Cancel = (txtBox.Text IsNot Nothing AndAlso txtBox.Text.Trim.Length > 0)

        If Not E.Cancel Then Exit Sub

        ' Check if TextBox is a valid number  (E.Cancel = True: Is NOT a valid number)
        sReg = c_BASIC_REGEX
        If Sender Is txtTaxRate Then sReg = c_BASIC_REGEX

        E.Cancel = Not System.Text.RegularExpressions.Regex.Match(txtBox.Text.Trim, sReg).Success

        If Not E.Cancel Then Exit Sub

        ' Ask if user wants to discard incorrect input ( E.Cancel = True: User wants to correct input )
        sMsg = String.Format(c_ERR_MSG, txtBox.Tag)

        ' Choosing Cancel keeps focus in the box so the user can correct it; OK discards the
        ' input.
        E.Cancel = MessageBox.Show(sMsg, c_ERR_LBL, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel

        If Not E.Cancel Then
            ' With a loaded cost, the box reverts to its formatted original value; with no cost
            ' loaded, it is emptied.
            If OrigCost IsNot Nothing Then
                With OrigCost
                    Select Case True
                        Case Sender Is txtTaxRate
                            txtBox.Text = OrigCost.TaxRate.ToString("F3")
                        Case Sender Is txtPreTaxTotal
                            txtBox.Text = OrigCost.PreTaxAmount.ToString("F2")
                        Case Sender Is txtUntaxedTotal
                            txtBox.Text = OrigCost.UntaxedAmount.ToString("F2")
                    End Select
                End With
            Else
                txtBox.ResetText()
            End If
        End If

    End Sub

End Class
End Namespace
