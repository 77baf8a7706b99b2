Namespace MDIPanels
Partial Class InspectionHistoryBase
    Inherits DorraNex.Common.MDIPanels.MDIPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InspectionHistoryBase))
        Me.dgvInspectionHistory = New System.Windows.Forms.DataGridView
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateOfInspection = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FeesPaid = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.InspectionName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AddressStreet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AddressCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AddressState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AddressZip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClientName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxRate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PreTaxAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UntaxedAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DatePaid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Distance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InspectionID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Contacts = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Inspectors = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InspectionHistoryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InspectionHistoryAccess = New DorraNex.Common.History.InspectionHistoryAccess
        Me.GroupBoxBase = New System.Windows.Forms.GroupBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbtnFindBy = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnNewHistory = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnEditHistory = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnDeleteHistory = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnShowAll = New System.Windows.Forms.ToolStripButton
        Me.grpFilters = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.grpContacts = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.tbClientName = New System.Windows.Forms.TextBox
        Me.lblInspector = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.lblClientName = New System.Windows.Forms.Label
        Me.tbContact = New System.Windows.Forms.TextBox
        Me.tbInspector = New System.Windows.Forms.TextBox
        Me.grpFilterInspection = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.cbFindByInspectionName = New System.Windows.Forms.ComboBox
        Me.cbFindByInspectionZip = New System.Windows.Forms.ComboBox
        Me.cbFindByInspectionCity = New System.Windows.Forms.ComboBox
        Me.lblFindByState = New System.Windows.Forms.Label
        Me.cbFindByInspectionState = New System.Windows.Forms.ComboBox
        Me.lblFindByInspectionName = New System.Windows.Forms.Label
        Me.lblFindByCity = New System.Windows.Forms.Label
        Me.lblFindByZip = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.grpTotals = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.tbTotalDistance = New System.Windows.Forms.TextBox
        Me.tbTotalPaid = New System.Windows.Forms.TextBox
        Me.lblTotalTravelDistance = New System.Windows.Forms.Label
        Me.lblTaxesPaid = New System.Windows.Forms.Label
        Me.lblTaxesOutstanding = New System.Windows.Forms.Label
        Me.lblTotalTaxes = New System.Windows.Forms.Label
        Me.tbTotalTaxes = New System.Windows.Forms.TextBox
        Me.tbTotalFeesAndTaxes = New System.Windows.Forms.TextBox
        Me.tbTotalTaxesOutstanding = New System.Windows.Forms.TextBox
        Me.tbTotalFees = New System.Windows.Forms.TextBox
        Me.tbTotalTaxesPaid = New System.Windows.Forms.TextBox
        Me.tbTotalOutstanding = New System.Windows.Forms.TextBox
        Me.lblTotalPaid = New System.Windows.Forms.Label
        Me.tbTotalFeesOutstanding = New System.Windows.Forms.TextBox
        Me.lblTotalOutstanding = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.tbTotalFeesPaid = New System.Windows.Forms.TextBox
        Me.lblFeesPaid = New System.Windows.Forms.Label
        Me.lblFeesOutstanding = New System.Windows.Forms.Label
        Me.lblTotalFees = New System.Windows.Forms.Label
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBackupInspectionHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRestoreInspectionHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.MainLinkBanner = New DorraNex.Common.Controls.CloseButtonBanner
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.tbInspectionZip = New System.Windows.Forms.TextBox
        Me.lblInspectionName = New System.Windows.Forms.Label
        Me.tbInspectionName = New System.Windows.Forms.TextBox
        Me.lblInspectionZip = New System.Windows.Forms.Label
        Me.tbInspectionState = New System.Windows.Forms.TextBox
        Me.lblInspectionStreet = New System.Windows.Forms.Label
        Me.lblInspectionCity = New System.Windows.Forms.Label
        Me.lblInspectionState = New System.Windows.Forms.Label
        Me.tbInspectionCity = New System.Windows.Forms.TextBox
        Me.tbInspectionStreet = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.tbInspectionFees = New System.Windows.Forms.TextBox
        Me.tbInspectionTax = New System.Windows.Forms.TextBox
        Me.tbInspectionTotalFeesAndTax = New System.Windows.Forms.TextBox
        Me.lblInspectionTotalFeesAndTaxes = New System.Windows.Forms.Label
        Me.lblInspectionTaxes = New System.Windows.Forms.Label
        Me.lblInspectionFee = New System.Windows.Forms.Label
        Me.cbInspectionFeesPaid = New System.Windows.Forms.CheckBox
        Me.lblInspectionDistanceTraveled = New System.Windows.Forms.Label
        Me.tbInspectionDistance = New System.Windows.Forms.TextBox
        Me.grpInspectionContacts = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.tbInspectionClient = New System.Windows.Forms.TextBox
        Me.lbInspectionInspectors = New System.Windows.Forms.ListBox
        Me.lblInspectionClient = New System.Windows.Forms.Label
        Me.lblInspectionInspectors = New System.Windows.Forms.Label
        Me.lblInspectionContacts = New System.Windows.Forms.Label
        Me.lbInspectionContacts = New System.Windows.Forms.ListBox
        Me.InspectionHistoryTableAdapter = New DorraNex.Common.History.InspectionHistoryAccessTableAdapters.InspectionHistoryTableAdapter
        CType(Me.dgvInspectionHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InspectionHistoryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InspectionHistoryAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxBase.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grpFilters.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.grpContacts.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.grpFilterInspection.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.grpTotals.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.MainMenuStrip.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.grpInspectionContacts.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvInspectionHistory
        '
        Me.dgvInspectionHistory.AllowUserToAddRows = False
        Me.dgvInspectionHistory.AllowUserToDeleteRows = False
        Me.dgvInspectionHistory.AllowUserToResizeColumns = False
        Me.dgvInspectionHistory.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.dgvInspectionHistory.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvInspectionHistory.AutoGenerateColumns = False
        Me.dgvInspectionHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvInspectionHistory.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgvInspectionHistory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvInspectionHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvInspectionHistory.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInspectionHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvInspectionHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInspectionHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Status, Me.DateOfInspection, Me.FeesPaid, Me.InspectionName, Me.AddressStreet, Me.AddressCity, Me.AddressState, Me.AddressZip, Me.ClientName, Me.TaxRate, Me.PreTaxAmount, Me.UntaxedAmount, Me.Total, Me.DatePaid, Me.Distance, Me.ID, Me.InspectionID, Me.Contacts, Me.Notes, Me.Inspectors})
        Me.dgvInspectionHistory.DataSource = Me.InspectionHistoryBindingSource
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInspectionHistory.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvInspectionHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInspectionHistory.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvInspectionHistory.GridColor = System.Drawing.SystemColors.Control
        Me.dgvInspectionHistory.Location = New System.Drawing.Point(8, 17)
        Me.dgvInspectionHistory.MultiSelect = False
        Me.dgvInspectionHistory.Name = "dgvInspectionHistory"
        Me.dgvInspectionHistory.ReadOnly = True
        Me.dgvInspectionHistory.RowHeadersVisible = False
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvInspectionHistory.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvInspectionHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvInspectionHistory.Size = New System.Drawing.Size(1041, 168)
        Me.dgvInspectionHistory.TabIndex = 1
        '
        'Status
        '
        Me.Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "Status"
        Me.Status.MinimumWidth = 60
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Status.Width = 62
        '
        'DateOfInspection
        '
        Me.DateOfInspection.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.DateOfInspection.DataPropertyName = "DateOfInspection"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DateOfInspection.DefaultCellStyle = DataGridViewCellStyle3
        Me.DateOfInspection.HeaderText = "Inspection Date"
        Me.DateOfInspection.MinimumWidth = 40
        Me.DateOfInspection.Name = "DateOfInspection"
        Me.DateOfInspection.ReadOnly = True
        Me.DateOfInspection.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DateOfInspection.Width = 98
        '
        'FeesPaid
        '
        Me.FeesPaid.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FeesPaid.FalseValue = "0"
        Me.FeesPaid.HeaderText = "Fees Paid"
        Me.FeesPaid.MinimumWidth = 40
        Me.FeesPaid.Name = "FeesPaid"
        Me.FeesPaid.ReadOnly = True
        Me.FeesPaid.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FeesPaid.TrueValue = "1"
        Me.FeesPaid.Width = 54
        '
        'InspectionName
        '
        Me.InspectionName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.InspectionName.DataPropertyName = "Name"
        Me.InspectionName.HeaderText = "Inspection Name"
        Me.InspectionName.MinimumWidth = 130
        Me.InspectionName.Name = "InspectionName"
        Me.InspectionName.ReadOnly = True
        Me.InspectionName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InspectionName.Width = 130
        '
        'AddressStreet
        '
        Me.AddressStreet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AddressStreet.DataPropertyName = "AddressStreet"
        Me.AddressStreet.HeaderText = "Street"
        Me.AddressStreet.MinimumWidth = 130
        Me.AddressStreet.Name = "AddressStreet"
        Me.AddressStreet.ReadOnly = True
        Me.AddressStreet.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AddressStreet.Width = 130
        '
        'AddressCity
        '
        Me.AddressCity.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AddressCity.DataPropertyName = "AddressCity"
        Me.AddressCity.HeaderText = "City"
        Me.AddressCity.MinimumWidth = 100
        Me.AddressCity.Name = "AddressCity"
        Me.AddressCity.ReadOnly = True
        Me.AddressCity.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'AddressState
        '
        Me.AddressState.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AddressState.DataPropertyName = "AddressState"
        Me.AddressState.HeaderText = "State/Prv"
        Me.AddressState.MinimumWidth = 40
        Me.AddressState.Name = "AddressState"
        Me.AddressState.ReadOnly = True
        Me.AddressState.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AddressState.Width = 78
        '
        'AddressZip
        '
        Me.AddressZip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AddressZip.DataPropertyName = "AddressZip"
        Me.AddressZip.HeaderText = "Zip/PC"
        Me.AddressZip.MinimumWidth = 40
        Me.AddressZip.Name = "AddressZip"
        Me.AddressZip.ReadOnly = True
        Me.AddressZip.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AddressZip.Width = 66
        '
        'ClientName
        '
        Me.ClientName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ClientName.DataPropertyName = "ClientName"
        Me.ClientName.HeaderText = "Client"
        Me.ClientName.MinimumWidth = 130
        Me.ClientName.Name = "ClientName"
        Me.ClientName.ReadOnly = True
        Me.ClientName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ClientName.Width = 130
        '
        'TaxRate
        '
        Me.TaxRate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TaxRate.DataPropertyName = "TaxRate"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.TaxRate.DefaultCellStyle = DataGridViewCellStyle6
        Me.TaxRate.HeaderText = "Tax Rate"
        Me.TaxRate.MinimumWidth = 40
        Me.TaxRate.Name = "TaxRate"
        Me.TaxRate.ReadOnly = True
        Me.TaxRate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TaxRate.Width = 70
        '
        'PreTaxAmount
        '
        Me.PreTaxAmount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.PreTaxAmount.DataPropertyName = "PreTaxAmount"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.PreTaxAmount.DefaultCellStyle = DataGridViewCellStyle7
        Me.PreTaxAmount.HeaderText = "Taxed Amount"
        Me.PreTaxAmount.MinimumWidth = 80
        Me.PreTaxAmount.Name = "PreTaxAmount"
        Me.PreTaxAmount.ReadOnly = True
        Me.PreTaxAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PreTaxAmount.Width = 93
        '
        'UntaxedAmount
        '
        Me.UntaxedAmount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.UntaxedAmount.DataPropertyName = "UntaxedAmount"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.UntaxedAmount.DefaultCellStyle = DataGridViewCellStyle8
        Me.UntaxedAmount.HeaderText = "Untaxed Amount"
        Me.UntaxedAmount.MinimumWidth = 80
        Me.UntaxedAmount.Name = "UntaxedAmount"
        Me.UntaxedAmount.ReadOnly = True
        Me.UntaxedAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UntaxedAmount.Width = 102
        '
        'Total
        '
        Me.Total.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "C2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle9
        Me.Total.HeaderText = "Total Fees"
        Me.Total.MinimumWidth = 80
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Total.Width = 80
        '
        'DatePaid
        '
        Me.DatePaid.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DatePaid.DataPropertyName = "DatePaid"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DatePaid.DefaultCellStyle = DataGridViewCellStyle10
        Me.DatePaid.HeaderText = "Date Paid"
        Me.DatePaid.MinimumWidth = 40
        Me.DatePaid.Name = "DatePaid"
        Me.DatePaid.ReadOnly = True
        Me.DatePaid.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DatePaid.Width = 73
        '
        'Distance
        '
        Me.Distance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Distance.DataPropertyName = "Distance"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Distance.DefaultCellStyle = DataGridViewCellStyle11
        Me.Distance.HeaderText = "Distance Traveled"
        Me.Distance.MinimumWidth = 40
        Me.Distance.Name = "Distance"
        Me.Distance.ReadOnly = True
        Me.Distance.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Distance.Width = 109
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'InspectionID
        '
        Me.InspectionID.DataPropertyName = "Inspection_ID"
        Me.InspectionID.HeaderText = "Inspection_ID"
        Me.InspectionID.Name = "InspectionID"
        Me.InspectionID.ReadOnly = True
        Me.InspectionID.Visible = False
        '
        'Contacts
        '
        Me.Contacts.DataPropertyName = "Contacts"
        Me.Contacts.HeaderText = "Contacts"
        Me.Contacts.Name = "Contacts"
        Me.Contacts.ReadOnly = True
        Me.Contacts.Visible = False
        '
        'Notes
        '
        Me.Notes.DataPropertyName = "Notes"
        Me.Notes.HeaderText = "Notes"
        Me.Notes.Name = "Notes"
        Me.Notes.ReadOnly = True
        Me.Notes.Visible = False
        '
        'Inspectors
        '
        Me.Inspectors.DataPropertyName = "Inspectors"
        Me.Inspectors.HeaderText = "Inspectors"
        Me.Inspectors.Name = "Inspectors"
        Me.Inspectors.ReadOnly = True
        Me.Inspectors.Visible = False
        '
        'InspectionHistoryBindingSource
        '
        Me.InspectionHistoryBindingSource.DataMember = "InspectionHistory"
        Me.InspectionHistoryBindingSource.DataSource = Me.InspectionHistoryAccess
        '
        'InspectionHistoryAccess
        '
        Me.InspectionHistoryAccess.DataSetName = "InspectionHistoryAccess"
        Me.InspectionHistoryAccess.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupBoxBase
        '
        Me.GroupBoxBase.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableLayoutPanel1.SetColumnSpan(Me.GroupBoxBase, 3)
        Me.GroupBoxBase.Controls.Add(Me.dgvInspectionHistory)
        Me.GroupBoxBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxBase.Location = New System.Drawing.Point(3, 143)
        Me.GroupBoxBase.Name = "GroupBoxBase"
        Me.GroupBoxBase.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBoxBase.Size = New System.Drawing.Size(1057, 193)
        Me.GroupBoxBase.TabIndex = 29
        Me.GroupBoxBase.TabStop = False
        Me.GroupBoxBase.Text = "Inspection History Viewer"
        '
        'ToolStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 4)
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnFindBy, Me.ToolStripSeparator1, Me.tsbtnNewHistory, Me.ToolStripSeparator2, Me.tsbtnEditHistory, Me.ToolStripSeparator4, Me.tsbtnDeleteHistory, Me.ToolStripSeparator3, Me.tsbtnClear, Me.ToolStripSeparator5, Me.tsbtnShowAll})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 582)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1063, 36)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbtnFindBy
        '
        Me.tsbtnFindBy.AutoSize = False
        Me.tsbtnFindBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnFindBy.Image = CType(resources.GetObject("tsbtnFindBy.Image"), System.Drawing.Image)
        Me.tsbtnFindBy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFindBy.Name = "tsbtnFindBy"
        Me.tsbtnFindBy.Size = New System.Drawing.Size(75, 33)
        Me.tsbtnFindBy.Text = "Find By"
        Me.tsbtnFindBy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbtnFindBy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnFindBy.ToolTipText = "Find Inspections in History"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'tsbtnNewHistory
        '
        Me.tsbtnNewHistory.AutoSize = False
        Me.tsbtnNewHistory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnNewHistory.Image = CType(resources.GetObject("tsbtnNewHistory.Image"), System.Drawing.Image)
        Me.tsbtnNewHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnNewHistory.Name = "tsbtnNewHistory"
        Me.tsbtnNewHistory.Size = New System.Drawing.Size(75, 33)
        Me.tsbtnNewHistory.Text = "New"
        Me.tsbtnNewHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnNewHistory.ToolTipText = "Create a new Inspection in History"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        '
        'tsbtnEditHistory
        '
        Me.tsbtnEditHistory.AutoSize = False
        Me.tsbtnEditHistory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnEditHistory.Image = CType(resources.GetObject("tsbtnEditHistory.Image"), System.Drawing.Image)
        Me.tsbtnEditHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnEditHistory.Name = "tsbtnEditHistory"
        Me.tsbtnEditHistory.Size = New System.Drawing.Size(75, 33)
        Me.tsbtnEditHistory.Text = "Edit"
        Me.tsbtnEditHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnEditHistory.ToolTipText = "Edit selected Inspection in History"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        '
        'tsbtnDeleteHistory
        '
        Me.tsbtnDeleteHistory.AutoSize = False
        Me.tsbtnDeleteHistory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnDeleteHistory.Image = CType(resources.GetObject("tsbtnDeleteHistory.Image"), System.Drawing.Image)
        Me.tsbtnDeleteHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDeleteHistory.Name = "tsbtnDeleteHistory"
        Me.tsbtnDeleteHistory.Size = New System.Drawing.Size(75, 33)
        Me.tsbtnDeleteHistory.Text = "Delete"
        Me.tsbtnDeleteHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnDeleteHistory.ToolTipText = "Delete Inspection in History"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 36)
        '
        'tsbtnClear
        '
        Me.tsbtnClear.AutoSize = False
        Me.tsbtnClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnClear.Image = CType(resources.GetObject("tsbtnClear.Image"), System.Drawing.Image)
        Me.tsbtnClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnClear.Name = "tsbtnClear"
        Me.tsbtnClear.Size = New System.Drawing.Size(75, 33)
        Me.tsbtnClear.Text = "Clear Find By"
        Me.tsbtnClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnClear.ToolTipText = "Clear Find By entries"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 36)
        '
        'tsbtnShowAll
        '
        Me.tsbtnShowAll.AutoSize = False
        Me.tsbtnShowAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnShowAll.Image = CType(resources.GetObject("tsbtnShowAll.Image"), System.Drawing.Image)
        Me.tsbtnShowAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnShowAll.Name = "tsbtnShowAll"
        Me.tsbtnShowAll.Size = New System.Drawing.Size(75, 33)
        Me.tsbtnShowAll.Text = "Show All"
        Me.tsbtnShowAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbtnShowAll.ToolTipText = "Show all Inspections in History"
        '
        'grpFilters
        '
        Me.grpFilters.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableLayoutPanel1.SetColumnSpan(Me.grpFilters, 3)
        Me.grpFilters.Controls.Add(Me.TableLayoutPanel2)
        Me.grpFilters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpFilters.Location = New System.Drawing.Point(3, 3)
        Me.grpFilters.Name = "grpFilters"
        Me.grpFilters.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.grpFilters.Size = New System.Drawing.Size(1057, 134)
        Me.grpFilters.TabIndex = 19
        Me.grpFilters.TabStop = False
        Me.grpFilters.Text = "Find By"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.grpContacts, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.grpFilterInspection, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(8, 17)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1041, 109)
        Me.TableLayoutPanel2.TabIndex = 36
        '
        'grpContacts
        '
        Me.grpContacts.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpContacts.Controls.Add(Me.TableLayoutPanel5)
        Me.grpContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpContacts.Location = New System.Drawing.Point(679, 3)
        Me.grpContacts.Name = "grpContacts"
        Me.grpContacts.Size = New System.Drawing.Size(359, 103)
        Me.grpContacts.TabIndex = 0
        Me.grpContacts.TabStop = False
        Me.grpContacts.Text = "Other"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.tbClientName, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblInspector, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.lblContact, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblClientName, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.tbContact, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.tbInspector, 1, 2)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(353, 84)
        Me.TableLayoutPanel5.TabIndex = 15
        '
        'tbClientName
        '
        Me.tbClientName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbClientName.Location = New System.Drawing.Point(63, 3)
        Me.tbClientName.Name = "tbClientName"
        Me.tbClientName.Size = New System.Drawing.Size(287, 20)
        Me.tbClientName.TabIndex = 7
        '
        'lblInspector
        '
        Me.lblInspector.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspector.AutoSize = True
        Me.lblInspector.Location = New System.Drawing.Point(3, 58)
        Me.lblInspector.Name = "lblInspector"
        Me.lblInspector.Size = New System.Drawing.Size(54, 13)
        Me.lblInspector.TabIndex = 13
        Me.lblInspector.Text = "Inspector:"
        Me.lblInspector.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContact.AutoSize = True
        Me.lblContact.Location = New System.Drawing.Point(3, 32)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(54, 13)
        Me.lblContact.TabIndex = 0
        Me.lblContact.Text = "Contact:"
        Me.lblContact.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblClientName
        '
        Me.lblClientName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClientName.AutoSize = True
        Me.lblClientName.Location = New System.Drawing.Point(3, 6)
        Me.lblClientName.Name = "lblClientName"
        Me.lblClientName.Size = New System.Drawing.Size(54, 13)
        Me.lblClientName.TabIndex = 5
        Me.lblClientName.Text = "Client:"
        Me.lblClientName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbContact
        '
        Me.tbContact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbContact.Location = New System.Drawing.Point(63, 29)
        Me.tbContact.Name = "tbContact"
        Me.tbContact.Size = New System.Drawing.Size(287, 20)
        Me.tbContact.TabIndex = 12
        '
        'tbInspector
        '
        Me.tbInspector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspector.Location = New System.Drawing.Point(63, 55)
        Me.tbInspector.Name = "tbInspector"
        Me.tbInspector.Size = New System.Drawing.Size(287, 20)
        Me.tbInspector.TabIndex = 14
        '
        'grpFilterInspection
        '
        Me.grpFilterInspection.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpFilterInspection.Controls.Add(Me.TableLayoutPanel3)
        Me.grpFilterInspection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpFilterInspection.Location = New System.Drawing.Point(3, 3)
        Me.grpFilterInspection.Name = "grpFilterInspection"
        Me.grpFilterInspection.Size = New System.Drawing.Size(358, 103)
        Me.grpFilterInspection.TabIndex = 34
        Me.grpFilterInspection.TabStop = False
        Me.grpFilterInspection.Text = "Inspection"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.cbFindByInspectionName, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cbFindByInspectionZip, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.cbFindByInspectionCity, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblFindByState, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.cbFindByInspectionState, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblFindByInspectionName, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblFindByCity, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblFindByZip, 2, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(352, 84)
        Me.TableLayoutPanel3.TabIndex = 15
        '
        'cbFindByInspectionName
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.cbFindByInspectionName, 3)
        Me.cbFindByInspectionName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbFindByInspectionName.FormattingEnabled = True
        Me.cbFindByInspectionName.Location = New System.Drawing.Point(91, 3)
        Me.cbFindByInspectionName.Name = "cbFindByInspectionName"
        Me.cbFindByInspectionName.Size = New System.Drawing.Size(258, 21)
        Me.cbFindByInspectionName.TabIndex = 14
        '
        'cbFindByInspectionZip
        '
        Me.cbFindByInspectionZip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbFindByInspectionZip.FormattingEnabled = True
        Me.cbFindByInspectionZip.Location = New System.Drawing.Point(269, 57)
        Me.cbFindByInspectionZip.Name = "cbFindByInspectionZip"
        Me.cbFindByInspectionZip.Size = New System.Drawing.Size(80, 21)
        Me.cbFindByInspectionZip.TabIndex = 12
        '
        'cbFindByInspectionCity
        '
        Me.TableLayoutPanel3.SetColumnSpan(Me.cbFindByInspectionCity, 3)
        Me.cbFindByInspectionCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbFindByInspectionCity.FormattingEnabled = True
        Me.cbFindByInspectionCity.Location = New System.Drawing.Point(91, 30)
        Me.cbFindByInspectionCity.Name = "cbFindByInspectionCity"
        Me.cbFindByInspectionCity.Size = New System.Drawing.Size(258, 21)
        Me.cbFindByInspectionCity.TabIndex = 13
        '
        'lblFindByState
        '
        Me.lblFindByState.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFindByState.AutoSize = True
        Me.lblFindByState.Location = New System.Drawing.Point(3, 61)
        Me.lblFindByState.Name = "lblFindByState"
        Me.lblFindByState.Size = New System.Drawing.Size(82, 13)
        Me.lblFindByState.TabIndex = 8
        Me.lblFindByState.Text = "State/Province:"
        Me.lblFindByState.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFindByInspectionState
        '
        Me.cbFindByInspectionState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbFindByInspectionState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFindByInspectionState.FormattingEnabled = True
        Me.cbFindByInspectionState.Location = New System.Drawing.Point(91, 57)
        Me.cbFindByInspectionState.Name = "cbFindByInspectionState"
        Me.cbFindByInspectionState.Size = New System.Drawing.Size(79, 21)
        Me.cbFindByInspectionState.TabIndex = 11
        '
        'lblFindByInspectionName
        '
        Me.lblFindByInspectionName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFindByInspectionName.AutoSize = True
        Me.lblFindByInspectionName.Location = New System.Drawing.Point(3, 7)
        Me.lblFindByInspectionName.Name = "lblFindByInspectionName"
        Me.lblFindByInspectionName.Size = New System.Drawing.Size(82, 13)
        Me.lblFindByInspectionName.TabIndex = 4
        Me.lblFindByInspectionName.Text = "Name:"
        Me.lblFindByInspectionName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFindByCity
        '
        Me.lblFindByCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFindByCity.AutoSize = True
        Me.lblFindByCity.Location = New System.Drawing.Point(3, 34)
        Me.lblFindByCity.Name = "lblFindByCity"
        Me.lblFindByCity.Size = New System.Drawing.Size(82, 13)
        Me.lblFindByCity.TabIndex = 6
        Me.lblFindByCity.Text = "City:"
        Me.lblFindByCity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFindByZip
        '
        Me.lblFindByZip.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFindByZip.AutoSize = True
        Me.lblFindByZip.Location = New System.Drawing.Point(176, 61)
        Me.lblFindByZip.Name = "lblFindByZip"
        Me.lblFindByZip.Size = New System.Drawing.Size(87, 13)
        Me.lblFindByZip.TabIndex = 10
        Me.lblFindByZip.Text = "Zip/Postal Code:"
        Me.lblFindByZip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(367, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(306, 103)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Inspection Date"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.dtpEndDate, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblStartDate, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.dtpStartDate, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblEndDate, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(300, 84)
        Me.TableLayoutPanel4.TabIndex = 16
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(67, 29)
        Me.dtpEndDate.MaxDate = New Date(2199, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(230, 20)
        Me.dtpEndDate.TabIndex = 15
        Me.dtpEndDate.Value = New Date(2199, 12, 31, 0, 0, 0, 0)
        '
        'lblStartDate
        '
        Me.lblStartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(3, 6)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(58, 13)
        Me.lblStartDate.TabIndex = 2
        Me.lblStartDate.Text = "Start Date:"
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.Location = New System.Drawing.Point(67, 3)
        Me.dtpStartDate.MaxDate = New Date(2199, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(230, 20)
        Me.dtpStartDate.TabIndex = 14
        Me.dtpStartDate.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'lblEndDate
        '
        Me.lblEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(3, 32)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(58, 13)
        Me.lblEndDate.TabIndex = 4
        Me.lblEndDate.Text = "End Date:"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpTotals
        '
        Me.grpTotals.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableLayoutPanel1.SetColumnSpan(Me.grpTotals, 3)
        Me.grpTotals.Controls.Add(Me.TableLayoutPanel9)
        Me.grpTotals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpTotals.Location = New System.Drawing.Point(3, 479)
        Me.grpTotals.Name = "grpTotals"
        Me.grpTotals.Size = New System.Drawing.Size(1057, 100)
        Me.grpTotals.TabIndex = 23
        Me.grpTotals.TabStop = False
        Me.grpTotals.Text = "Total Fees/Distance:"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 8
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalDistance, 7, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalPaid, 5, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotalTravelDistance, 6, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTaxesPaid, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTaxesOutstanding, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotalTaxes, 2, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalTaxes, 3, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalFeesAndTaxes, 5, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalTaxesOutstanding, 3, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalFees, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalTaxesPaid, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalOutstanding, 5, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotalPaid, 4, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalFeesOutstanding, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotalOutstanding, 4, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotal, 4, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.tbTotalFeesPaid, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblFeesPaid, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblFeesOutstanding, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.lblTotalFees, 0, 2)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 4
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(1051, 81)
        Me.TableLayoutPanel9.TabIndex = 46
        '
        'tbTotalDistance
        '
        Me.tbTotalDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalDistance.Location = New System.Drawing.Point(891, 3)
        Me.tbTotalDistance.Name = "tbTotalDistance"
        Me.tbTotalDistance.ReadOnly = True
        Me.tbTotalDistance.Size = New System.Drawing.Size(157, 20)
        Me.tbTotalDistance.TabIndex = 20
        Me.tbTotalDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTotalPaid
        '
        Me.tbTotalPaid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalPaid.Location = New System.Drawing.Point(629, 3)
        Me.tbTotalPaid.Name = "tbTotalPaid"
        Me.tbTotalPaid.ReadOnly = True
        Me.tbTotalPaid.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalPaid.TabIndex = 39
        Me.tbTotalPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalTravelDistance
        '
        Me.lblTotalTravelDistance.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalTravelDistance.AutoSize = True
        Me.lblTotalTravelDistance.Location = New System.Drawing.Point(790, 6)
        Me.lblTotalTravelDistance.Name = "lblTotalTravelDistance"
        Me.lblTotalTravelDistance.Size = New System.Drawing.Size(95, 13)
        Me.lblTotalTravelDistance.TabIndex = 22
        Me.lblTotalTravelDistance.Text = "Distance (in miles):"
        Me.lblTotalTravelDistance.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTaxesPaid
        '
        Me.lblTaxesPaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaxesPaid.AutoSize = True
        Me.lblTaxesPaid.Location = New System.Drawing.Point(263, 6)
        Me.lblTaxesPaid.Name = "lblTaxesPaid"
        Me.lblTaxesPaid.Size = New System.Drawing.Size(99, 13)
        Me.lblTaxesPaid.TabIndex = 29
        Me.lblTaxesPaid.Text = "Taxes Paid:"
        Me.lblTaxesPaid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTaxesOutstanding
        '
        Me.lblTaxesOutstanding.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaxesOutstanding.AutoSize = True
        Me.lblTaxesOutstanding.Location = New System.Drawing.Point(263, 32)
        Me.lblTaxesOutstanding.Name = "lblTaxesOutstanding"
        Me.lblTaxesOutstanding.Size = New System.Drawing.Size(99, 13)
        Me.lblTaxesOutstanding.TabIndex = 31
        Me.lblTaxesOutstanding.Text = "Taxes Outstanding:"
        Me.lblTaxesOutstanding.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalTaxes
        '
        Me.lblTotalTaxes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalTaxes.AutoSize = True
        Me.lblTotalTaxes.Location = New System.Drawing.Point(263, 58)
        Me.lblTotalTaxes.Name = "lblTotalTaxes"
        Me.lblTotalTaxes.Size = New System.Drawing.Size(99, 13)
        Me.lblTotalTaxes.TabIndex = 33
        Me.lblTotalTaxes.Text = "Total Taxes:"
        Me.lblTotalTaxes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTotalTaxes
        '
        Me.tbTotalTaxes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalTaxes.Location = New System.Drawing.Point(368, 55)
        Me.tbTotalTaxes.Name = "tbTotalTaxes"
        Me.tbTotalTaxes.ReadOnly = True
        Me.tbTotalTaxes.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalTaxes.TabIndex = 44
        Me.tbTotalTaxes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTotalFeesAndTaxes
        '
        Me.tbTotalFeesAndTaxes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalFeesAndTaxes.Location = New System.Drawing.Point(629, 55)
        Me.tbTotalFeesAndTaxes.Name = "tbTotalFeesAndTaxes"
        Me.tbTotalFeesAndTaxes.ReadOnly = True
        Me.tbTotalFeesAndTaxes.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalFeesAndTaxes.TabIndex = 45
        Me.tbTotalFeesAndTaxes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTotalTaxesOutstanding
        '
        Me.tbTotalTaxesOutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalTaxesOutstanding.Location = New System.Drawing.Point(368, 29)
        Me.tbTotalTaxesOutstanding.Name = "tbTotalTaxesOutstanding"
        Me.tbTotalTaxesOutstanding.ReadOnly = True
        Me.tbTotalTaxesOutstanding.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalTaxesOutstanding.TabIndex = 41
        Me.tbTotalTaxesOutstanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTotalFees
        '
        Me.tbTotalFees.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalFees.Location = New System.Drawing.Point(102, 55)
        Me.tbTotalFees.Name = "tbTotalFees"
        Me.tbTotalFees.ReadOnly = True
        Me.tbTotalFees.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalFees.TabIndex = 43
        Me.tbTotalFees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTotalTaxesPaid
        '
        Me.tbTotalTaxesPaid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalTaxesPaid.Location = New System.Drawing.Point(368, 3)
        Me.tbTotalTaxesPaid.Name = "tbTotalTaxesPaid"
        Me.tbTotalTaxesPaid.ReadOnly = True
        Me.tbTotalTaxesPaid.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalTaxesPaid.TabIndex = 38
        Me.tbTotalTaxesPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbTotalOutstanding
        '
        Me.tbTotalOutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalOutstanding.Location = New System.Drawing.Point(629, 29)
        Me.tbTotalOutstanding.Name = "tbTotalOutstanding"
        Me.tbTotalOutstanding.ReadOnly = True
        Me.tbTotalOutstanding.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalOutstanding.TabIndex = 42
        Me.tbTotalOutstanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalPaid
        '
        Me.lblTotalPaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalPaid.AutoSize = True
        Me.lblTotalPaid.Location = New System.Drawing.Point(529, 6)
        Me.lblTotalPaid.Name = "lblTotalPaid"
        Me.lblTotalPaid.Size = New System.Drawing.Size(94, 13)
        Me.lblTotalPaid.TabIndex = 34
        Me.lblTotalPaid.Text = "Total Paid:"
        Me.lblTotalPaid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTotalFeesOutstanding
        '
        Me.tbTotalFeesOutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalFeesOutstanding.Location = New System.Drawing.Point(102, 29)
        Me.tbTotalFeesOutstanding.Name = "tbTotalFeesOutstanding"
        Me.tbTotalFeesOutstanding.ReadOnly = True
        Me.tbTotalFeesOutstanding.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalFeesOutstanding.TabIndex = 40
        Me.tbTotalFeesOutstanding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalOutstanding
        '
        Me.lblTotalOutstanding.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalOutstanding.AutoSize = True
        Me.lblTotalOutstanding.Location = New System.Drawing.Point(529, 32)
        Me.lblTotalOutstanding.Name = "lblTotalOutstanding"
        Me.lblTotalOutstanding.Size = New System.Drawing.Size(94, 13)
        Me.lblTotalOutstanding.TabIndex = 35
        Me.lblTotalOutstanding.Text = "Total Outstanding:"
        Me.lblTotalOutstanding.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(529, 58)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(94, 13)
        Me.lblTotal.TabIndex = 36
        Me.lblTotal.Text = "Total:"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTotalFeesPaid
        '
        Me.tbTotalFeesPaid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTotalFeesPaid.Location = New System.Drawing.Point(102, 3)
        Me.tbTotalFeesPaid.Name = "tbTotalFeesPaid"
        Me.tbTotalFeesPaid.ReadOnly = True
        Me.tbTotalFeesPaid.Size = New System.Drawing.Size(155, 20)
        Me.tbTotalFeesPaid.TabIndex = 37
        Me.tbTotalFeesPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFeesPaid
        '
        Me.lblFeesPaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFeesPaid.AutoSize = True
        Me.lblFeesPaid.Location = New System.Drawing.Point(3, 6)
        Me.lblFeesPaid.Name = "lblFeesPaid"
        Me.lblFeesPaid.Size = New System.Drawing.Size(93, 13)
        Me.lblFeesPaid.TabIndex = 17
        Me.lblFeesPaid.Text = "Fees Paid:"
        Me.lblFeesPaid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFeesOutstanding
        '
        Me.lblFeesOutstanding.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFeesOutstanding.AutoSize = True
        Me.lblFeesOutstanding.Location = New System.Drawing.Point(3, 32)
        Me.lblFeesOutstanding.Name = "lblFeesOutstanding"
        Me.lblFeesOutstanding.Size = New System.Drawing.Size(93, 13)
        Me.lblFeesOutstanding.TabIndex = 21
        Me.lblFeesOutstanding.Text = "Fees Outstanding:"
        Me.lblFeesOutstanding.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalFees
        '
        Me.lblTotalFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalFees.AutoSize = True
        Me.lblTotalFees.Location = New System.Drawing.Point(3, 58)
        Me.lblTotalFees.Name = "lblTotalFees"
        Me.lblTotalFees.Size = New System.Drawing.Size(93, 13)
        Me.lblTotalFees.TabIndex = 27
        Me.lblTotalFees.Text = "Total Fees:"
        Me.lblTotalFees.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = "MainMenuStrip"
        Me.MainMenuStrip.Size = New System.Drawing.Size(1063, 24)
        Me.MainMenuStrip.TabIndex = 35
        Me.MainMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.CloseToolStripMenuItem.Text = "Close..."
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBackupInspectionHistory, Me.mnuRestoreInspectionHistory})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'mnuBackupInspectionHistory
        '
        Me.mnuBackupInspectionHistory.Name = "mnuBackupInspectionHistory"
        Me.mnuBackupInspectionHistory.Size = New System.Drawing.Size(213, 22)
        Me.mnuBackupInspectionHistory.Text = "Backup Inspection History"
        '
        'mnuRestoreInspectionHistory
        '
        Me.mnuRestoreInspectionHistory.Name = "mnuRestoreInspectionHistory"
        Me.mnuRestoreInspectionHistory.Size = New System.Drawing.Size(213, 22)
        Me.mnuRestoreInspectionHistory.Text = "Restore Inspection History"
        '
        'MainLinkBanner
        '
        Me.MainLinkBanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.MainLinkBanner.BackgroundImage = CType(resources.GetObject("MainLinkBanner.BannerImage"), System.Drawing.Image)
        Me.MainLinkBanner.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainLinkBanner.Location = New System.Drawing.Point(0, 24)
        Me.MainLinkBanner.Margin = New System.Windows.Forms.Padding(0)
        Me.MainLinkBanner.Name = "MainLinkBanner"
        Me.MainLinkBanner.Size = New System.Drawing.Size(1063, 56)
        Me.MainLinkBanner.TabIndex = 34
        Me.MainLinkBanner.Text = "Editing '{0}'"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBoxBase, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.grpFilters, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.grpInspectionContacts, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.grpTotals, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 80)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1063, 618)
        Me.TableLayoutPanel1.TabIndex = 26
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 342)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 131)
        Me.GroupBox3.TabIndex = 31
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Inspection Information"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 4
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.tbInspectionZip, 3, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.lblInspectionName, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.tbInspectionName, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblInspectionZip, 2, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.tbInspectionState, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.lblInspectionStreet, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.lblInspectionCity, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.lblInspectionState, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.tbInspectionCity, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.tbInspectionStreet, 1, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 5
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(360, 112)
        Me.TableLayoutPanel6.TabIndex = 10
        '
        'tbInspectionZip
        '
        Me.tbInspectionZip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionZip.Location = New System.Drawing.Point(232, 81)
        Me.tbInspectionZip.Name = "tbInspectionZip"
        Me.tbInspectionZip.ReadOnly = True
        Me.tbInspectionZip.Size = New System.Drawing.Size(125, 20)
        Me.tbInspectionZip.TabIndex = 3
        Me.tbInspectionZip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInspectionName
        '
        Me.lblInspectionName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionName.AutoSize = True
        Me.lblInspectionName.Location = New System.Drawing.Point(3, 6)
        Me.lblInspectionName.Name = "lblInspectionName"
        Me.lblInspectionName.Size = New System.Drawing.Size(38, 13)
        Me.lblInspectionName.TabIndex = 8
        Me.lblInspectionName.Text = "Name:"
        Me.lblInspectionName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbInspectionName
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.tbInspectionName, 3)
        Me.tbInspectionName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionName.Location = New System.Drawing.Point(47, 3)
        Me.tbInspectionName.Name = "tbInspectionName"
        Me.tbInspectionName.ReadOnly = True
        Me.tbInspectionName.Size = New System.Drawing.Size(310, 20)
        Me.tbInspectionName.TabIndex = 9
        '
        'lblInspectionZip
        '
        Me.lblInspectionZip.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionZip.AutoSize = True
        Me.lblInspectionZip.Location = New System.Drawing.Point(177, 84)
        Me.lblInspectionZip.Name = "lblInspectionZip"
        Me.lblInspectionZip.Size = New System.Drawing.Size(49, 13)
        Me.lblInspectionZip.TabIndex = 7
        Me.lblInspectionZip.Text = "Zipcode:"
        Me.lblInspectionZip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbInspectionState
        '
        Me.tbInspectionState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionState.Location = New System.Drawing.Point(47, 81)
        Me.tbInspectionState.Name = "tbInspectionState"
        Me.tbInspectionState.ReadOnly = True
        Me.tbInspectionState.Size = New System.Drawing.Size(124, 20)
        Me.tbInspectionState.TabIndex = 2
        '
        'lblInspectionStreet
        '
        Me.lblInspectionStreet.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionStreet.AutoSize = True
        Me.lblInspectionStreet.Location = New System.Drawing.Point(3, 32)
        Me.lblInspectionStreet.Name = "lblInspectionStreet"
        Me.lblInspectionStreet.Size = New System.Drawing.Size(38, 13)
        Me.lblInspectionStreet.TabIndex = 4
        Me.lblInspectionStreet.Text = "Street:"
        Me.lblInspectionStreet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInspectionCity
        '
        Me.lblInspectionCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionCity.AutoSize = True
        Me.lblInspectionCity.Location = New System.Drawing.Point(3, 58)
        Me.lblInspectionCity.Name = "lblInspectionCity"
        Me.lblInspectionCity.Size = New System.Drawing.Size(38, 13)
        Me.lblInspectionCity.TabIndex = 5
        Me.lblInspectionCity.Text = "City:"
        Me.lblInspectionCity.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInspectionState
        '
        Me.lblInspectionState.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionState.AutoSize = True
        Me.lblInspectionState.Location = New System.Drawing.Point(3, 84)
        Me.lblInspectionState.Name = "lblInspectionState"
        Me.lblInspectionState.Size = New System.Drawing.Size(38, 13)
        Me.lblInspectionState.TabIndex = 6
        Me.lblInspectionState.Text = "State:"
        Me.lblInspectionState.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbInspectionCity
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.tbInspectionCity, 3)
        Me.tbInspectionCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionCity.Location = New System.Drawing.Point(47, 55)
        Me.tbInspectionCity.Name = "tbInspectionCity"
        Me.tbInspectionCity.ReadOnly = True
        Me.tbInspectionCity.Size = New System.Drawing.Size(310, 20)
        Me.tbInspectionCity.TabIndex = 1
        '
        'tbInspectionStreet
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.tbInspectionStreet, 3)
        Me.tbInspectionStreet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionStreet.Location = New System.Drawing.Point(47, 29)
        Me.tbInspectionStreet.Name = "tbInspectionStreet"
        Me.tbInspectionStreet.ReadOnly = True
        Me.tbInspectionStreet.Size = New System.Drawing.Size(310, 20)
        Me.tbInspectionStreet.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(375, 342)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(312, 131)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Inspection Fees/Distance"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 4
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.tbInspectionFees, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.tbInspectionTax, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.tbInspectionTotalFeesAndTax, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.lblInspectionTotalFeesAndTaxes, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.lblInspectionTaxes, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.lblInspectionFee, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.cbInspectionFeesPaid, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.lblInspectionDistanceTraveled, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.tbInspectionDistance, 3, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 4
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(306, 112)
        Me.TableLayoutPanel7.TabIndex = 11
        '
        'tbInspectionFees
        '
        Me.tbInspectionFees.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionFees.Location = New System.Drawing.Point(48, 3)
        Me.tbInspectionFees.Name = "tbInspectionFees"
        Me.tbInspectionFees.ReadOnly = True
        Me.tbInspectionFees.Size = New System.Drawing.Size(74, 20)
        Me.tbInspectionFees.TabIndex = 0
        Me.tbInspectionFees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbInspectionTax
        '
        Me.tbInspectionTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionTax.Location = New System.Drawing.Point(48, 29)
        Me.tbInspectionTax.Name = "tbInspectionTax"
        Me.tbInspectionTax.ReadOnly = True
        Me.tbInspectionTax.Size = New System.Drawing.Size(74, 20)
        Me.tbInspectionTax.TabIndex = 1
        Me.tbInspectionTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbInspectionTotalFeesAndTax
        '
        Me.tbInspectionTotalFeesAndTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionTotalFeesAndTax.Location = New System.Drawing.Point(48, 55)
        Me.tbInspectionTotalFeesAndTax.Name = "tbInspectionTotalFeesAndTax"
        Me.tbInspectionTotalFeesAndTax.ReadOnly = True
        Me.tbInspectionTotalFeesAndTax.Size = New System.Drawing.Size(74, 20)
        Me.tbInspectionTotalFeesAndTax.TabIndex = 2
        Me.tbInspectionTotalFeesAndTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInspectionTotalFeesAndTaxes
        '
        Me.lblInspectionTotalFeesAndTaxes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionTotalFeesAndTaxes.AutoSize = True
        Me.lblInspectionTotalFeesAndTaxes.Location = New System.Drawing.Point(3, 58)
        Me.lblInspectionTotalFeesAndTaxes.Name = "lblInspectionTotalFeesAndTaxes"
        Me.lblInspectionTotalFeesAndTaxes.Size = New System.Drawing.Size(39, 13)
        Me.lblInspectionTotalFeesAndTaxes.TabIndex = 5
        Me.lblInspectionTotalFeesAndTaxes.Text = "Total:"
        Me.lblInspectionTotalFeesAndTaxes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInspectionTaxes
        '
        Me.lblInspectionTaxes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionTaxes.AutoSize = True
        Me.lblInspectionTaxes.Location = New System.Drawing.Point(3, 32)
        Me.lblInspectionTaxes.Name = "lblInspectionTaxes"
        Me.lblInspectionTaxes.Size = New System.Drawing.Size(39, 13)
        Me.lblInspectionTaxes.TabIndex = 4
        Me.lblInspectionTaxes.Text = "Taxes:"
        Me.lblInspectionTaxes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInspectionFee
        '
        Me.lblInspectionFee.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionFee.AutoSize = True
        Me.lblInspectionFee.Location = New System.Drawing.Point(3, 6)
        Me.lblInspectionFee.Name = "lblInspectionFee"
        Me.lblInspectionFee.Size = New System.Drawing.Size(39, 13)
        Me.lblInspectionFee.TabIndex = 3
        Me.lblInspectionFee.Text = "Fees:"
        Me.lblInspectionFee.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbInspectionFeesPaid
        '
        Me.cbInspectionFeesPaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbInspectionFeesPaid.AutoSize = True
        Me.TableLayoutPanel7.SetColumnSpan(Me.cbInspectionFeesPaid, 2)
        Me.cbInspectionFeesPaid.Location = New System.Drawing.Point(128, 4)
        Me.cbInspectionFeesPaid.Name = "cbInspectionFeesPaid"
        Me.cbInspectionFeesPaid.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.cbInspectionFeesPaid.Size = New System.Drawing.Size(175, 17)
        Me.cbInspectionFeesPaid.TabIndex = 10
        Me.cbInspectionFeesPaid.Text = "Fees Paid"
        Me.cbInspectionFeesPaid.UseVisualStyleBackColor = True
        '
        'lblInspectionDistanceTraveled
        '
        Me.lblInspectionDistanceTraveled.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInspectionDistanceTraveled.AutoSize = True
        Me.lblInspectionDistanceTraveled.Location = New System.Drawing.Point(128, 32)
        Me.lblInspectionDistanceTraveled.Margin = New System.Windows.Forms.Padding(3)
        Me.lblInspectionDistanceTraveled.Name = "lblInspectionDistanceTraveled"
        Me.lblInspectionDistanceTraveled.Size = New System.Drawing.Size(95, 13)
        Me.lblInspectionDistanceTraveled.TabIndex = 8
        Me.lblInspectionDistanceTraveled.Text = "Distance (in miles):"
        Me.lblInspectionDistanceTraveled.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbInspectionDistance
        '
        Me.tbInspectionDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionDistance.Location = New System.Drawing.Point(229, 29)
        Me.tbInspectionDistance.Name = "tbInspectionDistance"
        Me.tbInspectionDistance.ReadOnly = True
        Me.tbInspectionDistance.Size = New System.Drawing.Size(74, 20)
        Me.tbInspectionDistance.TabIndex = 7
        Me.tbInspectionDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpInspectionContacts
        '
        Me.grpInspectionContacts.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grpInspectionContacts.Controls.Add(Me.TableLayoutPanel8)
        Me.grpInspectionContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpInspectionContacts.Location = New System.Drawing.Point(693, 342)
        Me.grpInspectionContacts.Name = "grpInspectionContacts"
        Me.grpInspectionContacts.Size = New System.Drawing.Size(367, 131)
        Me.grpInspectionContacts.TabIndex = 33
        Me.grpInspectionContacts.TabStop = False
        Me.grpInspectionContacts.Text = "Inspection Other Information"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.tbInspectionClient, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.lbInspectionInspectors, 3, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lblInspectionClient, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.lblInspectionInspectors, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lblInspectionContacts, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lbInspectionContacts, 1, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(361, 112)
        Me.TableLayoutPanel8.TabIndex = 36
        '
        'tbInspectionClient
        '
        Me.TableLayoutPanel8.SetColumnSpan(Me.tbInspectionClient, 3)
        Me.tbInspectionClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbInspectionClient.Location = New System.Drawing.Point(61, 3)
        Me.tbInspectionClient.Name = "tbInspectionClient"
        Me.tbInspectionClient.ReadOnly = True
        Me.tbInspectionClient.Size = New System.Drawing.Size(297, 20)
        Me.tbInspectionClient.TabIndex = 0
        '
        'lbInspectionInspectors
        '
        Me.lbInspectionInspectors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbInspectionInspectors.FormattingEnabled = True
        Me.lbInspectionInspectors.HorizontalScrollbar = True
        Me.lbInspectionInspectors.Location = New System.Drawing.Point(245, 29)
        Me.lbInspectionInspectors.Name = "lbInspectionInspectors"
        Me.lbInspectionInspectors.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lbInspectionInspectors.Size = New System.Drawing.Size(113, 69)
        Me.lbInspectionInspectors.TabIndex = 35
        '
        'lblInspectionClient
        '
        Me.lblInspectionClient.AutoSize = True
        Me.lblInspectionClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInspectionClient.Location = New System.Drawing.Point(3, 3)
        Me.lblInspectionClient.Margin = New System.Windows.Forms.Padding(3)
        Me.lblInspectionClient.Name = "lblInspectionClient"
        Me.lblInspectionClient.Size = New System.Drawing.Size(52, 20)
        Me.lblInspectionClient.TabIndex = 1
        Me.lblInspectionClient.Text = "Client:"
        Me.lblInspectionClient.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInspectionInspectors
        '
        Me.lblInspectionInspectors.AutoSize = True
        Me.lblInspectionInspectors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInspectionInspectors.Location = New System.Drawing.Point(180, 29)
        Me.lblInspectionInspectors.Margin = New System.Windows.Forms.Padding(3)
        Me.lblInspectionInspectors.Name = "lblInspectionInspectors"
        Me.lblInspectionInspectors.Size = New System.Drawing.Size(59, 69)
        Me.lblInspectionInspectors.TabIndex = 3
        Me.lblInspectionInspectors.Text = "Inspectors:"
        Me.lblInspectionInspectors.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInspectionContacts
        '
        Me.lblInspectionContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInspectionContacts.Location = New System.Drawing.Point(3, 29)
        Me.lblInspectionContacts.Margin = New System.Windows.Forms.Padding(3)
        Me.lblInspectionContacts.Name = "lblInspectionContacts"
        Me.lblInspectionContacts.Size = New System.Drawing.Size(52, 69)
        Me.lblInspectionContacts.TabIndex = 5
        Me.lblInspectionContacts.Text = "Contacts:"
        Me.lblInspectionContacts.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbInspectionContacts
        '
        Me.lbInspectionContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbInspectionContacts.FormattingEnabled = True
        Me.lbInspectionContacts.HorizontalScrollbar = True
        Me.lbInspectionContacts.Location = New System.Drawing.Point(61, 29)
        Me.lbInspectionContacts.Name = "lbInspectionContacts"
        Me.lbInspectionContacts.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lbInspectionContacts.Size = New System.Drawing.Size(113, 69)
        Me.lbInspectionContacts.TabIndex = 34
        '
        'InspectionHistoryTableAdapter
        '
        Me.InspectionHistoryTableAdapter.ClearBeforeFill = True
        '
        'InspectionHistoryBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MainLinkBanner)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Name = "InspectionHistoryBase"
        Me.Size = New System.Drawing.Size(1063, 698)
        Me.Text = "Inspection History"
        CType(Me.dgvInspectionHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InspectionHistoryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InspectionHistoryAccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxBase.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpFilters.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.grpContacts.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.grpFilterInspection.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.grpTotals.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.grpInspectionContacts.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
