Imports DorraNex.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InspectionHistoryEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.tabPageGeneralInfo = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.grpInspectionCompleted = New System.Windows.Forms.GroupBox
        Me.dtpDateOfInspection = New System.Windows.Forms.DateTimePicker
        Me.grpDistance = New System.Windows.Forms.GroupBox
        Me.dbDistance = New DorraNex.Common.Controls.DistanceBox
        Me.grpInspectors = New System.Windows.Forms.GroupBox
        Me.plInspectors = New BriroZo.Controls.PresetList
        Me.grpInspectionAddress = New System.Windows.Forms.GroupBox
        Me.InspectionAddressEditor = New DorraNex.Common.Controls.AddressEditor
        Me.grpInspectionName = New System.Windows.Forms.GroupBox
        Me.tbInspectionName = New System.Windows.Forms.TextBox
        Me.tabPageClientContacts = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.plContacts = New BriroZo.Controls.PresetList
        Me.PresetList1 = New BriroZo.Controls.PresetList
        Me.grpClientName = New System.Windows.Forms.GroupBox
        Me.tbClientName = New System.Windows.Forms.TextBox
        Me.TabPageNotes = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.EditBoxNotes = New DorraNex.Common.Controls.EditBox
        Me.tabPageBilling = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.grpFees = New System.Windows.Forms.GroupBox
        Me.cbInvoicePaid = New System.Windows.Forms.CheckBox
        Me.tbTaxedAmount = New System.Windows.Forms.TextBox
        Me.tbTaxRate = New System.Windows.Forms.TextBox
        Me.tbUntaxedAmount = New System.Windows.Forms.TextBox
        Me.lblUntaxedAmount = New System.Windows.Forms.Label
        Me.lblDatePaid = New System.Windows.Forms.Label
        Me.dtpDatePaid = New System.Windows.Forms.DateTimePicker
        Me.tbTotalFees = New System.Windows.Forms.TextBox
        Me.lblTotalFees = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPreTaxAmount = New System.Windows.Forms.Label
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ebNotes = New DorraNex.Common.Controls.EditBox
        Me.MainTabControl.SuspendLayout()
        Me.tabPageGeneralInfo.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpInspectionCompleted.SuspendLayout()
        Me.grpDistance.SuspendLayout()
        Me.grpInspectors.SuspendLayout()
        Me.grpInspectionAddress.SuspendLayout()
        Me.grpInspectionName.SuspendLayout()
        Me.tabPageClientContacts.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpClientName.SuspendLayout()
        Me.TabPageNotes.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tabPageBilling.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.grpFees.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.tabPageGeneralInfo)
        Me.MainTabControl.Controls.Add(Me.tabPageClientContacts)
        Me.MainTabControl.Controls.Add(Me.TabPageNotes)
        Me.MainTabControl.Controls.Add(Me.tabPageBilling)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(664, 557)
        Me.MainTabControl.TabIndex = 0
        '
        'tabPageGeneralInfo
        '
        Me.tabPageGeneralInfo.Controls.Add(Me.TableLayoutPanel1)
        Me.tabPageGeneralInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabPageGeneralInfo.Name = "tabPageGeneralInfo"
        Me.tabPageGeneralInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageGeneralInfo.Size = New System.Drawing.Size(656, 531)
        Me.tabPageGeneralInfo.TabIndex = 0
        Me.tabPageGeneralInfo.Text = "General Info"
        Me.tabPageGeneralInfo.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.grpInspectionCompleted, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.grpDistance, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.grpInspectors, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.grpInspectionAddress, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.grpInspectionName, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(650, 525)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'grpInspectionCompleted
        '
        Me.grpInspectionCompleted.Controls.Add(Me.dtpDateOfInspection)
        Me.grpInspectionCompleted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectionCompleted.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpInspectionCompleted.Location = New System.Drawing.Point(3, 434)
        Me.grpInspectionCompleted.Name = "grpInspectionCompleted"
        Me.grpInspectionCompleted.Size = New System.Drawing.Size(345, 88)
        Me.grpInspectionCompleted.TabIndex = 7
        Me.grpInspectionCompleted.TabStop = False
        Me.grpInspectionCompleted.Text = "Inspection Date"
        '
        'dtpDateOfInspection
        '
        Me.dtpDateOfInspection.CustomFormat = "dddd, MMMM d, yyyy, h:mm ttt"
        Me.dtpDateOfInspection.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateOfInspection.Location = New System.Drawing.Point(9, 26)
        Me.dtpDateOfInspection.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpDateOfInspection.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpDateOfInspection.Name = "dtpDateOfInspection"
        Me.dtpDateOfInspection.Size = New System.Drawing.Size(321, 20)
        Me.dtpDateOfInspection.TabIndex = 1
        Me.dtpDateOfInspection.Value = New Date(2007, 9, 6, 0, 0, 0, 0)
        '
        'grpDistance
        '
        Me.grpDistance.Controls.Add(Me.dbDistance)
        Me.grpDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpDistance.Location = New System.Drawing.Point(351, 188)
        Me.grpDistance.Margin = New System.Windows.Forms.Padding(0, 3, 5, 0)
        Me.grpDistance.Name = "grpDistance"
        Me.grpDistance.Padding = New System.Windows.Forms.Padding(12, 6, 12, 0)
        Me.grpDistance.Size = New System.Drawing.Size(294, 243)
        Me.grpDistance.TabIndex = 6
        Me.grpDistance.TabStop = False
        Me.grpDistance.Text = "Distance Traveled (in {0})"
        '
        'dbDistance
        '
        Me.dbDistance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbDistance.Distance = Nothing
        Me.dbDistance.Location = New System.Drawing.Point(12, 24)
        Me.dbDistance.Name = "dbDistance"
        Me.dbDistance.Size = New System.Drawing.Size(270, 20)
        Me.dbDistance.TabIndex = 0
        '
        'grpInspectors
        '
        Me.grpInspectors.Controls.Add(Me.plInspectors)
        Me.grpInspectors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectors.Location = New System.Drawing.Point(356, 0)
        Me.grpInspectors.Margin = New System.Windows.Forms.Padding(5, 0, 0, 3)
        Me.grpInspectors.Name = "grpInspectors"
        Me.grpInspectors.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.grpInspectors.Size = New System.Drawing.Size(294, 182)
        Me.grpInspectors.TabIndex = 5
        Me.grpInspectors.TabStop = False
        Me.grpInspectors.Text = "Inspectors"
        '
        'plInspectors
        '
        Me.plInspectors.Location = New System.Drawing.Point(12, 19)
        Me.plInspectors.Margin = New System.Windows.Forms.Padding(0)
        Me.plInspectors.Name = "plInspectors"
        Me.plInspectors.NonPresetAction = BriroZo.Controls.PresetList.NonPresetActionEnum.Combine
        Me.plInspectors.Size = New System.Drawing.Size(271, 151)
        Me.plInspectors.TabIndex = 0
        Me.plInspectors.TextboxCaption = "Other (one per line):"
        Me.plInspectors.TextboxHeight = 64
        '
        'grpInspectionAddress
        '
        Me.grpInspectionAddress.Controls.Add(Me.InspectionAddressEditor)
        Me.grpInspectionAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectionAddress.Location = New System.Drawing.Point(0, 188)
        Me.grpInspectionAddress.Margin = New System.Windows.Forms.Padding(0, 3, 5, 3)
        Me.grpInspectionAddress.Name = "grpInspectionAddress"
        Me.grpInspectionAddress.Size = New System.Drawing.Size(346, 240)
        Me.grpInspectionAddress.TabIndex = 2
        Me.grpInspectionAddress.TabStop = False
        Me.grpInspectionAddress.Text = "Inspection Address:"
        '
        'InspectionAddressEditor
        '
        Me.InspectionAddressEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InspectionAddressEditor.CityLabel = "City:"
        Me.InspectionAddressEditor.Location = New System.Drawing.Point(12, 19)
        Me.InspectionAddressEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.InspectionAddressEditor.Name = "InspectionAddressEditor"
        Me.InspectionAddressEditor.Size = New System.Drawing.Size(322, 140)
        Me.InspectionAddressEditor.TabIndex = 0
        '
        'grpInspectionName
        '
        Me.grpInspectionName.Controls.Add(Me.tbInspectionName)
        Me.grpInspectionName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectionName.ForeColor = System.Drawing.Color.Blue
        Me.grpInspectionName.Location = New System.Drawing.Point(0, 0)
        Me.grpInspectionName.Margin = New System.Windows.Forms.Padding(0, 0, 5, 3)
        Me.grpInspectionName.Name = "grpInspectionName"
        Me.grpInspectionName.Padding = New System.Windows.Forms.Padding(12, 6, 12, 4)
        Me.grpInspectionName.Size = New System.Drawing.Size(346, 182)
        Me.grpInspectionName.TabIndex = 1
        Me.grpInspectionName.TabStop = False
        Me.grpInspectionName.Text = "Inspection Name"
        '
        'tbInspectionName
        '
        Me.tbInspectionName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInspectionName.Location = New System.Drawing.Point(15, 31)
        Me.tbInspectionName.Name = "tbInspectionName"
        Me.tbInspectionName.Size = New System.Drawing.Size(313, 20)
        Me.tbInspectionName.TabIndex = 1
        Me.tbInspectionName.TabStop = False
        '
        'tabPageClientContacts
        '
        Me.tabPageClientContacts.Controls.Add(Me.TableLayoutPanel2)
        Me.tabPageClientContacts.Location = New System.Drawing.Point(4, 22)
        Me.tabPageClientContacts.Name = "tabPageClientContacts"
        Me.tabPageClientContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageClientContacts.Size = New System.Drawing.Size(656, 531)
        Me.tabPageClientContacts.TabIndex = 1
        Me.tabPageClientContacts.Text = "Client/Other Contacts"
        Me.tabPageClientContacts.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.grpClientName, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(650, 525)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.plContacts)
        Me.GroupBox1.Controls.Add(Me.PresetList1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(5, 86)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 0, 0, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(254, 278)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contacts"
        '
        'plContacts
        '
        Me.plContacts.Location = New System.Drawing.Point(12, 19)
        Me.plContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.plContacts.Name = "plContacts"
        Me.plContacts.NonPresetAction = BriroZo.Controls.PresetList.NonPresetActionEnum.Combine
        Me.plContacts.Size = New System.Drawing.Size(230, 247)
        Me.plContacts.TabIndex = 1
        Me.plContacts.TextboxCaption = "Other [enter one per line]:"
        Me.plContacts.TextboxHeight = 64
        '
        'PresetList1
        '
        Me.PresetList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PresetList1.Location = New System.Drawing.Point(12, 19)
        Me.PresetList1.Margin = New System.Windows.Forms.Padding(0)
        Me.PresetList1.Name = "PresetList1"
        Me.PresetList1.NonPresetAction = BriroZo.Controls.PresetList.NonPresetActionEnum.Combine
        Me.PresetList1.Size = New System.Drawing.Size(230, 100)
        Me.PresetList1.TabIndex = 0
        Me.PresetList1.TextboxCaption = "Other (one per line):"
        Me.PresetList1.TextboxHeight = 64
        '
        'grpClientName
        '
        Me.grpClientName.Controls.Add(Me.tbClientName)
        Me.grpClientName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpClientName.ForeColor = System.Drawing.Color.Blue
        Me.grpClientName.Location = New System.Drawing.Point(3, 3)
        Me.grpClientName.Name = "grpClientName"
        Me.grpClientName.Size = New System.Drawing.Size(253, 80)
        Me.grpClientName.TabIndex = 2
        Me.grpClientName.TabStop = False
        Me.grpClientName.Text = "Client Name:"
        '
        'tbClientName
        '
        Me.tbClientName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbClientName.Location = New System.Drawing.Point(10, 20)
        Me.tbClientName.Name = "tbClientName"
        Me.tbClientName.Size = New System.Drawing.Size(234, 20)
        Me.tbClientName.TabIndex = 0
        Me.tbClientName.TabStop = False
        '
        'TabPageNotes
        '
        Me.TabPageNotes.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPageNotes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNotes.Name = "TabPageNotes"
        Me.TabPageNotes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNotes.Size = New System.Drawing.Size(656, 531)
        Me.TabPageNotes.TabIndex = 3
        Me.TabPageNotes.Text = "Notes"
        Me.TabPageNotes.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.GroupBox3, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(650, 525)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.EditBoxNotes)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(644, 519)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Inspection Notes"
        '
        'EditBoxNotes
        '
        Me.EditBoxNotes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.EditBoxNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EditBoxNotes.Location = New System.Drawing.Point(3, 16)
        Me.EditBoxNotes.Name = "EditBoxNotes"
        Me.EditBoxNotes.Padding = New System.Windows.Forms.Padding(1)
        Me.EditBoxNotes.ShowHeader = False
        Me.EditBoxNotes.Size = New System.Drawing.Size(638, 500)
        Me.EditBoxNotes.TabIndex = 0
        Me.EditBoxNotes.Text = "Notes"
        '
        'tabPageBilling
        '
        Me.tabPageBilling.Controls.Add(Me.TableLayoutPanel3)
        Me.tabPageBilling.Location = New System.Drawing.Point(4, 22)
        Me.tabPageBilling.Name = "tabPageBilling"
        Me.tabPageBilling.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageBilling.Size = New System.Drawing.Size(656, 531)
        Me.tabPageBilling.TabIndex = 2
        Me.tabPageBilling.Text = "Billing"
        Me.tabPageBilling.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.grpFees, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(650, 525)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'grpFees
        '
        Me.grpFees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFees.Controls.Add(Me.cbInvoicePaid)
        Me.grpFees.Controls.Add(Me.tbTaxedAmount)
        Me.grpFees.Controls.Add(Me.tbTaxRate)
        Me.grpFees.Controls.Add(Me.tbUntaxedAmount)
        Me.grpFees.Controls.Add(Me.lblUntaxedAmount)
        Me.grpFees.Controls.Add(Me.lblDatePaid)
        Me.grpFees.Controls.Add(Me.dtpDatePaid)
        Me.grpFees.Controls.Add(Me.tbTotalFees)
        Me.grpFees.Controls.Add(Me.lblTotalFees)
        Me.grpFees.Controls.Add(Me.Label3)
        Me.grpFees.Controls.Add(Me.lblPreTaxAmount)
        Me.grpFees.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpFees.Location = New System.Drawing.Point(3, 3)
        Me.grpFees.Name = "grpFees"
        Me.grpFees.Size = New System.Drawing.Size(350, 254)
        Me.grpFees.TabIndex = 1
        Me.grpFees.TabStop = False
        Me.grpFees.Text = "Fees/Invoice:"
        '
        'cbInvoicePaid
        '
        Me.cbInvoicePaid.AutoSize = True
        Me.cbInvoicePaid.Location = New System.Drawing.Point(61, 176)
        Me.cbInvoicePaid.Name = "cbInvoicePaid"
        Me.cbInvoicePaid.Size = New System.Drawing.Size(85, 17)
        Me.cbInvoicePaid.TabIndex = 15
        Me.cbInvoicePaid.Text = "Invoice Paid"
        Me.cbInvoicePaid.UseVisualStyleBackColor = True
        '
        'tbTaxedAmount
        '
        Me.tbTaxedAmount.Location = New System.Drawing.Point(119, 58)
        Me.tbTaxedAmount.Name = "tbTaxedAmount"
        Me.tbTaxedAmount.Size = New System.Drawing.Size(220, 20)
        Me.tbTaxedAmount.TabIndex = 14
        Me.tbTaxedAmount.Tag = "Taxed Amount"
        '
        'tbTaxRate
        '
        Me.tbTaxRate.Location = New System.Drawing.Point(119, 84)
        Me.tbTaxRate.Name = "tbTaxRate"
        Me.tbTaxRate.Size = New System.Drawing.Size(220, 20)
        Me.tbTaxRate.TabIndex = 13
        Me.tbTaxRate.Tag = "Tax Rate"
        '
        'tbUntaxedAmount
        '
        Me.tbUntaxedAmount.Location = New System.Drawing.Point(119, 32)
        Me.tbUntaxedAmount.Name = "tbUntaxedAmount"
        Me.tbUntaxedAmount.Size = New System.Drawing.Size(220, 20)
        Me.tbUntaxedAmount.TabIndex = 12
        Me.tbUntaxedAmount.Tag = "Untaxed Amount"
        '
        'lblUntaxedAmount
        '
        Me.lblUntaxedAmount.AutoSize = True
        Me.lblUntaxedAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUntaxedAmount.Location = New System.Drawing.Point(23, 35)
        Me.lblUntaxedAmount.Name = "lblUntaxedAmount"
        Me.lblUntaxedAmount.Size = New System.Drawing.Size(89, 13)
        Me.lblUntaxedAmount.TabIndex = 11
        Me.lblUntaxedAmount.Text = "Untaxed Amount:"
        '
        'lblDatePaid
        '
        Me.lblDatePaid.AutoSize = True
        Me.lblDatePaid.ForeColor = System.Drawing.Color.Black
        Me.lblDatePaid.Location = New System.Drawing.Point(58, 203)
        Me.lblDatePaid.Name = "lblDatePaid"
        Me.lblDatePaid.Size = New System.Drawing.Size(51, 13)
        Me.lblDatePaid.TabIndex = 10
        Me.lblDatePaid.Text = "DatePaid"
        '
        'dtpDatePaid
        '
        Me.dtpDatePaid.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatePaid.Location = New System.Drawing.Point(115, 199)
        Me.dtpDatePaid.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.dtpDatePaid.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpDatePaid.Name = "dtpDatePaid"
        Me.dtpDatePaid.Size = New System.Drawing.Size(146, 20)
        Me.dtpDatePaid.TabIndex = 9
        '
        'tbTotalFees
        '
        Me.tbTotalFees.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTotalFees.Location = New System.Drawing.Point(119, 124)
        Me.tbTotalFees.Name = "tbTotalFees"
        Me.tbTotalFees.ReadOnly = True
        Me.tbTotalFees.Size = New System.Drawing.Size(220, 20)
        Me.tbTotalFees.TabIndex = 8
        '
        'lblTotalFees
        '
        Me.lblTotalFees.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalFees.ForeColor = System.Drawing.Color.Black
        Me.lblTotalFees.Location = New System.Drawing.Point(26, 124)
        Me.lblTotalFees.Name = "lblTotalFees"
        Me.lblTotalFees.Size = New System.Drawing.Size(83, 20)
        Me.lblTotalFees.TabIndex = 4
        Me.lblTotalFees.Text = "Total Fees:"
        Me.lblTotalFees.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(36, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tax Rate:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPreTaxAmount
        '
        Me.lblPreTaxAmount.AutoEllipsis = True
        Me.lblPreTaxAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.lblPreTaxAmount.Location = New System.Drawing.Point(9, 57)
        Me.lblPreTaxAmount.Name = "lblPreTaxAmount"
        Me.lblPreTaxAmount.Size = New System.Drawing.Size(103, 21)
        Me.lblPreTaxAmount.TabIndex = 0
        Me.lblPreTaxAmount.Text = "Taxed Amount:"
        Me.lblPreTaxAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPreTaxAmount.UseMnemonic = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ebNotes)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(12, 6, 12, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(12, 6, 12, 12)
        Me.GroupBox2.Size = New System.Drawing.Size(703, 476)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Inspection Notes"
        '
        'ebNotes
        '
        Me.ebNotes.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ebNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ebNotes.Location = New System.Drawing.Point(12, 19)
        Me.ebNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.ebNotes.Name = "ebNotes"
        Me.ebNotes.Padding = New System.Windows.Forms.Padding(1)
        Me.ebNotes.ShowHeader = False
        Me.ebNotes.Size = New System.Drawing.Size(679, 445)
        Me.ebNotes.TabIndex = 0
        Me.ebNotes.Text = "EditBox1"
        '
        'InspectionHistoryEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainTabControl)
        Me.Name = "InspectionHistoryEditor"
        Me.Size = New System.Drawing.Size(664, 557)
        Me.MainTabControl.ResumeLayout(False)
        Me.tabPageGeneralInfo.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grpInspectionCompleted.ResumeLayout(False)
        Me.grpDistance.ResumeLayout(False)
        Me.grpInspectors.ResumeLayout(False)
        Me.grpInspectionAddress.ResumeLayout(False)
        Me.grpInspectionName.ResumeLayout(False)
        Me.grpInspectionName.PerformLayout()
        Me.tabPageClientContacts.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpClientName.ResumeLayout(False)
        Me.grpClientName.PerformLayout()
        Me.TabPageNotes.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.tabPageBilling.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.grpFees.ResumeLayout(False)
        Me.grpFees.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabPageGeneralInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabPageClientContacts As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpInspectionName As System.Windows.Forms.GroupBox
    Friend WithEvents tbInspectionName As System.Windows.Forms.TextBox
    Friend WithEvents grpInspectionAddress As System.Windows.Forms.GroupBox
    Friend WithEvents InspectionAddressEditor As DorraNex.Common.Controls.AddressEditor
    Friend WithEvents grpInspectors As System.Windows.Forms.GroupBox
    Friend WithEvents plInspectors As BriroZo.Controls.PresetList
    Friend WithEvents grpDistance As System.Windows.Forms.GroupBox
    Friend WithEvents dbDistance As DorraNex.Common.Controls.DistanceBox
    Friend WithEvents grpInspectionCompleted As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDateOfInspection As System.Windows.Forms.DateTimePicker
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpClientName As System.Windows.Forms.GroupBox
    Friend WithEvents tbClientName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PresetList1 As BriroZo.Controls.PresetList
    Friend WithEvents tabPageBilling As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpFees As System.Windows.Forms.GroupBox
    Friend WithEvents tbTotalFees As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalFees As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPreTaxAmount As System.Windows.Forms.Label
    Friend WithEvents lblDatePaid As System.Windows.Forms.Label
    Friend WithEvents dtpDatePaid As System.Windows.Forms.DateTimePicker
    Friend WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents plContacts As BriroZo.Controls.PresetList
    Friend WithEvents lblUntaxedAmount As System.Windows.Forms.Label
    Friend WithEvents tbTaxedAmount As System.Windows.Forms.TextBox
    Friend WithEvents tbTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents tbUntaxedAmount As System.Windows.Forms.TextBox
    Friend WithEvents cbInvoicePaid As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ebNotes As DorraNex.Common.Controls.EditBox
    Friend WithEvents TabPageNotes As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents EditBoxNotes As DorraNex.Common.Controls.EditBox

End Class
