Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceEditor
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tblGeneralInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.lblInvoiceNum = New System.Windows.Forms.Label()
        Me.lblLineItems = New System.Windows.Forms.Label()
        Me.nudTaxRate = New System.Windows.Forms.NumericUpDown()
        Me.lblTaxRate = New System.Windows.Forms.Label()
        Me.lblTaxedAmt = New System.Windows.Forms.Label()
        Me.txtUntaxedAmt = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblUntaxedAmt = New System.Windows.Forms.Label()
        Me.txtTaxedAmt = New System.Windows.Forms.TextBox()
        Me.pteMain = New DorraNex.Common.Invoicing.Controls.PaymentTrackingEditor()
        Me.txtInvoiceNum = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.toolsLineItems = New System.Windows.Forms.ToolStrip()
        Me.toolbtnNew = New System.Windows.Forms.ToolStripButton()
        Me.toolbtnEdit = New System.Windows.Forms.ToolStripButton()
        Me.toolbtnDelete = New System.Windows.Forms.ToolStripButton()
        Me.grdLineItems = New System.Windows.Forms.DataGridView()
        Me.colSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxable = New DorraNex.Common.Invoicing.Controls.TaxableGridViewColumn()
        Me.bindLineItems = New System.Windows.Forms.BindingSource(Me.components)
        Me.tctlMain = New System.Windows.Forms.TabControl()
        Me.tpgGeneral = New System.Windows.Forms.TabPage()
        Me.tpgAdditional = New System.Windows.Forms.TabPage()
        Me.tblAdditional = New System.Windows.Forms.TableLayoutPanel()
        Me.ceMain = New DorraNex.Common.Controls.ContactEditor()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFinePrint = New System.Windows.Forms.Label()
        Me.txtFooter = New System.Windows.Forms.TextBox()
        Me.txtFinePrint = New System.Windows.Forms.TextBox()
        Me.lblFooter = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager()
        Me.TaxableGridViewColumn1 = New DorraNex.Common.Invoicing.Controls.TaxableGridViewColumn()
        Me.tblGeneralInfo.SuspendLayout()
        CType(Me.nudTaxRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.toolsLineItems.SuspendLayout()
        CType(Me.grdLineItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bindLineItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tctlMain.SuspendLayout()
        Me.tpgGeneral.SuspendLayout()
        Me.tpgAdditional.SuspendLayout()
        Me.tblAdditional.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblGeneralInfo
        '
        Me.tblGeneralInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblGeneralInfo.ColumnCount = 4
        Me.tblGeneralInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblGeneralInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tblGeneralInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tblGeneralInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tblGeneralInfo.Controls.Add(Me.lblInvoiceNum, 0, 1)
        Me.tblGeneralInfo.Controls.Add(Me.lblLineItems, 0, 3)
        Me.tblGeneralInfo.Controls.Add(Me.nudTaxRate, 0, 6)
        Me.tblGeneralInfo.Controls.Add(Me.lblTaxRate, 0, 5)
        Me.tblGeneralInfo.Controls.Add(Me.lblTaxedAmt, 1, 5)
        Me.tblGeneralInfo.Controls.Add(Me.txtUntaxedAmt, 2, 6)
        Me.tblGeneralInfo.Controls.Add(Me.txtTotal, 3, 6)
        Me.tblGeneralInfo.Controls.Add(Me.lblTotal, 3, 5)
        Me.tblGeneralInfo.Controls.Add(Me.lblUntaxedAmt, 2, 5)
        Me.tblGeneralInfo.Controls.Add(Me.txtTaxedAmt, 1, 6)
        Me.tblGeneralInfo.Controls.Add(Me.pteMain, 0, 0)
        Me.tblGeneralInfo.Controls.Add(Me.txtInvoiceNum, 0, 2)
        Me.tblGeneralInfo.Controls.Add(Me.Panel1, 0, 4)
        Me.tblGeneralInfo.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblGeneralInfo.Location = New System.Drawing.Point(3, 3)
        Me.tblGeneralInfo.Name = "tblGeneralInfo"
        Me.tblGeneralInfo.RowCount = 7
        Me.tblGeneralInfo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblGeneralInfo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblGeneralInfo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblGeneralInfo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblGeneralInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblGeneralInfo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblGeneralInfo.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblGeneralInfo.Size = New System.Drawing.Size(532, 388)
        Me.tblGeneralInfo.TabIndex = 0
        '
        'lblInvoiceNum
        '
        Me.lblInvoiceNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInvoiceNum.AutoSize = True
        Me.tblGeneralInfo.SetColumnSpan(Me.lblInvoiceNum, 2)
        Me.lblInvoiceNum.Location = New System.Drawing.Point(3, 60)
        Me.lblInvoiceNum.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.lblInvoiceNum.Name = "lblInvoiceNum"
        Me.lblInvoiceNum.Size = New System.Drawing.Size(259, 13)
        Me.lblInvoiceNum.TabIndex = 21
        Me.lblInvoiceNum.Text = "Invoice Number / Reference"
        '
        'lblLineItems
        '
        Me.lblLineItems.AutoSize = True
        Me.lblLineItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLineItems.Location = New System.Drawing.Point(3, 105)
        Me.lblLineItems.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLineItems.Name = "lblLineItems"
        Me.lblLineItems.Size = New System.Drawing.Size(100, 13)
        Me.lblLineItems.TabIndex = 22
        Me.lblLineItems.Text = "Invoice Line Items"
        '
        'nudTaxRate
        '
        Me.nudTaxRate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudTaxRate.DecimalPlaces = 3
        Me.nudTaxRate.Location = New System.Drawing.Point(3, 365)
        Me.nudTaxRate.Margin = New System.Windows.Forms.Padding(3, 3, 6, 3)
        Me.nudTaxRate.Name = "nudTaxRate"
        Me.nudTaxRate.Size = New System.Drawing.Size(97, 20)
        Me.nudTaxRate.TabIndex = 19
        Me.nudTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTaxRate
        '
        Me.lblTaxRate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaxRate.AutoSize = True
        Me.lblTaxRate.Location = New System.Drawing.Point(3, 346)
        Me.lblTaxRate.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(100, 13)
        Me.lblTaxRate.TabIndex = 7
        Me.lblTaxRate.Text = "Tax Rate (%)"
        '
        'lblTaxedAmt
        '
        Me.lblTaxedAmt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaxedAmt.AutoSize = True
        Me.lblTaxedAmt.Location = New System.Drawing.Point(109, 346)
        Me.lblTaxedAmt.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lblTaxedAmt.Name = "lblTaxedAmt"
        Me.lblTaxedAmt.Size = New System.Drawing.Size(153, 13)
        Me.lblTaxedAmt.TabIndex = 8
        Me.lblTaxedAmt.Text = "x Taxed Amount ($)"
        '
        'txtUntaxedAmt
        '
        Me.txtUntaxedAmt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUntaxedAmt.Location = New System.Drawing.Point(268, 365)
        Me.txtUntaxedAmt.Margin = New System.Windows.Forms.Padding(3, 3, 6, 3)
        Me.txtUntaxedAmt.Name = "txtUntaxedAmt"
        Me.txtUntaxedAmt.ReadOnly = True
        Me.txtUntaxedAmt.Size = New System.Drawing.Size(150, 20)
        Me.txtUntaxedAmt.TabIndex = 18
        Me.txtUntaxedAmt.Text = "0"
        Me.txtUntaxedAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.Location = New System.Drawing.Point(427, 365)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(102, 20)
        Me.txtTotal.TabIndex = 3
        Me.txtTotal.Text = "0"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(427, 346)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(102, 13)
        Me.lblTotal.TabIndex = 10
        Me.lblTotal.Text = "= Total ($)"
        '
        'lblUntaxedAmt
        '
        Me.lblUntaxedAmt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUntaxedAmt.AutoSize = True
        Me.lblUntaxedAmt.Location = New System.Drawing.Point(268, 346)
        Me.lblUntaxedAmt.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lblUntaxedAmt.Name = "lblUntaxedAmt"
        Me.lblUntaxedAmt.Size = New System.Drawing.Size(153, 13)
        Me.lblUntaxedAmt.TabIndex = 9
        Me.lblUntaxedAmt.Text = "+ Untaxed Amount ($)"
        '
        'txtTaxedAmt
        '
        Me.txtTaxedAmt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxedAmt.Location = New System.Drawing.Point(109, 365)
        Me.txtTaxedAmt.Margin = New System.Windows.Forms.Padding(3, 3, 6, 3)
        Me.txtTaxedAmt.Name = "txtTaxedAmt"
        Me.txtTaxedAmt.ReadOnly = True
        Me.txtTaxedAmt.Size = New System.Drawing.Size(150, 20)
        Me.txtTaxedAmt.TabIndex = 17
        Me.txtTaxedAmt.Text = "0"
        Me.txtTaxedAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pteMain
        '
        Me.tblGeneralInfo.SetColumnSpan(Me.pteMain, 4)
        Me.pteMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pteMain.Location = New System.Drawing.Point(3, 3)
        Me.pteMain.Name = "pteMain"
        Me.pteMain.ReadOnly = False
        Me.pteMain.Size = New System.Drawing.Size(526, 48)
        Me.pteMain.TabIndex = 24
        Me.pteMain.TrackingEnabled = False
        '
        'txtInvoiceNum
        '
        Me.txtInvoiceNum.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblGeneralInfo.SetColumnSpan(Me.txtInvoiceNum, 4)
        Me.txtInvoiceNum.Location = New System.Drawing.Point(3, 79)
        Me.txtInvoiceNum.MaxLength = 64
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        Me.txtInvoiceNum.Size = New System.Drawing.Size(526, 20)
        Me.txtInvoiceNum.TabIndex = 20
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tblGeneralInfo.SetColumnSpan(Me.Panel1, 4)
        Me.Panel1.Controls.Add(Me.toolsLineItems)
        Me.Panel1.Controls.Add(Me.grdLineItems)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 124)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(526, 219)
        Me.Panel1.TabIndex = 25
        '
        'toolsLineItems
        '
        Me.toolsLineItems.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.toolsLineItems.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolsLineItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolbtnNew, Me.toolbtnEdit, Me.toolbtnDelete})
        Me.toolsLineItems.Location = New System.Drawing.Point(0, 192)
        Me.toolsLineItems.Name = "toolsLineItems"
        Me.toolsLineItems.Size = New System.Drawing.Size(524, 25)
        Me.toolsLineItems.TabIndex = 23
        Me.toolsLineItems.Text = "ToolStrip1"
        '
        'toolbtnNew
        '
        Me.toolbtnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnNew.Image = Global.DorraNex.Common.Invoicing.My.Resources.Resources.Toolbar_NewDocument
        Me.toolbtnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnNew.Name = "toolbtnNew"
        Me.toolbtnNew.Size = New System.Drawing.Size(23, 22)
        Me.toolbtnNew.Text = "Add New"
        '
        'toolbtnEdit
        '
        Me.toolbtnEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnEdit.Image = Global.DorraNex.Common.Invoicing.My.Resources.Resources.Toolbar_Edit
        Me.toolbtnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnEdit.Name = "toolbtnEdit"
        Me.toolbtnEdit.Size = New System.Drawing.Size(23, 22)
        Me.toolbtnEdit.Text = "Edit"
        '
        'toolbtnDelete
        '
        Me.toolbtnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnDelete.Image = Global.DorraNex.Common.Invoicing.My.Resources.Resources.Toolbar_Delete
        Me.toolbtnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnDelete.Name = "toolbtnDelete"
        Me.toolbtnDelete.Size = New System.Drawing.Size(23, 22)
        Me.toolbtnDelete.Text = "Delete"
        '
        'grdLineItems
        '
        Me.grdLineItems.AllowUserToAddRows = False
        Me.grdLineItems.AllowUserToDeleteRows = False
        Me.grdLineItems.AllowUserToResizeRows = False
        Me.grdLineItems.AutoGenerateColumns = False
        Me.grdLineItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdLineItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLineItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLineItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLineItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelected, Me.colDescription, Me.colQuantity, Me.colCost, Me.colTaxable})
        Me.grdLineItems.DataSource = Me.bindLineItems
        Me.grdLineItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLineItems.Location = New System.Drawing.Point(0, 0)
        Me.grdLineItems.Margin = New System.Windows.Forms.Padding(0)
        Me.grdLineItems.MultiSelect = False
        Me.grdLineItems.Name = "grdLineItems"
        Me.grdLineItems.RowHeadersVisible = False
        Me.grdLineItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLineItems.Size = New System.Drawing.Size(524, 217)
        Me.grdLineItems.TabIndex = 24
        '
        'colSelected
        '
        Me.colSelected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSelected.DataPropertyName = "IsSelected"
        Me.colSelected.HeaderText = "Selected"
        Me.colSelected.Name = "colSelected"
        Me.colSelected.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSelected.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSelected.Width = 74
        '
        'colDescription
        '
        Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescription.DataPropertyName = "Description"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescription.DefaultCellStyle = DataGridViewCellStyle2
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        '
        'colQuantity
        '
        Me.colQuantity.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colQuantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = "0"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colQuantity.DefaultCellStyle = DataGridViewCellStyle3
        Me.colQuantity.FillWeight = 40.0!
        Me.colQuantity.HeaderText = "Quantity"
        Me.colQuantity.Name = "colQuantity"
        Me.colQuantity.ReadOnly = True
        '
        'colCost
        '
        Me.colCost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCost.DataPropertyName = "Cost"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "C2"
        DataGridViewCellStyle4.NullValue = "0.00"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCost.DefaultCellStyle = DataGridViewCellStyle4
        Me.colCost.FillWeight = 40.0!
        Me.colCost.HeaderText = "Cost"
        Me.colCost.Name = "colCost"
        Me.colCost.ReadOnly = True
        '
        'colTaxable
        '
        Me.colTaxable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colTaxable.DataPropertyName = "IsTaxable"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTaxable.DefaultCellStyle = DataGridViewCellStyle5
        Me.colTaxable.HeaderText = "Taxable"
        Me.colTaxable.Name = "colTaxable"
        Me.colTaxable.ReadOnly = True
        Me.colTaxable.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTaxable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colTaxable.Width = 70
        '
        'tctlMain
        '
        Me.tctlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tctlMain.Controls.Add(Me.tpgGeneral)
        Me.tctlMain.Controls.Add(Me.tpgAdditional)
        Me.tctlMain.Controls.Add(Me.TabPage1)
        Me.tctlMain.Location = New System.Drawing.Point(0, 0)
        Me.tctlMain.Name = "tctlMain"
        Me.tctlMain.SelectedIndex = 0
        Me.tctlMain.Size = New System.Drawing.Size(546, 420)
        Me.tctlMain.TabIndex = 1
        '
        'tpgGeneral
        '
        Me.tpgGeneral.Controls.Add(Me.tblGeneralInfo)
        Me.tpgGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpgGeneral.Name = "tpgGeneral"
        Me.tpgGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgGeneral.Size = New System.Drawing.Size(538, 394)
        Me.tpgGeneral.TabIndex = 0
        Me.tpgGeneral.Text = "General Information"
        Me.tpgGeneral.UseVisualStyleBackColor = True
        '
        'tpgAdditional
        '
        Me.tpgAdditional.Controls.Add(Me.tblAdditional)
        Me.tpgAdditional.Location = New System.Drawing.Point(4, 22)
        Me.tpgAdditional.Name = "tpgAdditional"
        Me.tpgAdditional.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgAdditional.Size = New System.Drawing.Size(538, 394)
        Me.tpgAdditional.TabIndex = 1
        Me.tpgAdditional.Text = "Billing Information"
        Me.tpgAdditional.UseVisualStyleBackColor = True
        '
        'tblAdditional
        '
        Me.tblAdditional.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblAdditional.ColumnCount = 1
        Me.tblAdditional.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblAdditional.Controls.Add(Me.ceMain, 0, 0)
        Me.tblAdditional.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblAdditional.Location = New System.Drawing.Point(3, 3)
        Me.tblAdditional.Name = "tblAdditional"
        Me.tblAdditional.RowCount = 1
        Me.tblAdditional.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblAdditional.Size = New System.Drawing.Size(526, 382)
        Me.tblAdditional.TabIndex = 0
        '
        'ceMain
        '
        Me.ceMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ceMain.AutoUpdateLabel = False
        Me.ceMain.LabelText = "Recipient Details"
        Me.ceMain.Location = New System.Drawing.Point(3, 3)
        Me.ceMain.Name = "ceMain"
        Me.ceMain.ShowChooser = False
        Me.ceMain.ShowSaveCancel = False
        Me.ceMain.ShowTypes = False
        Me.ceMain.Size = New System.Drawing.Size(520, 376)
        Me.ceMain.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(538, 394)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Additional Information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblFinePrint, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFooter, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFinePrint, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFooter, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(532, 388)
        Me.TableLayoutPanel1.TabIndex = 22
        '
        'lblFinePrint
        '
        Me.lblFinePrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinePrint.AutoSize = True
        Me.lblFinePrint.Location = New System.Drawing.Point(3, 14)
        Me.lblFinePrint.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lblFinePrint.Name = "lblFinePrint"
        Me.lblFinePrint.Size = New System.Drawing.Size(526, 13)
        Me.lblFinePrint.TabIndex = 18
        Me.lblFinePrint.Text = "Fine Print"
        '
        'txtFooter
        '
        Me.txtFooter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFooter.Location = New System.Drawing.Point(3, 361)
        Me.txtFooter.Multiline = True
        Me.txtFooter.Name = "txtFooter"
        Me.txtFooter.Size = New System.Drawing.Size(526, 24)
        Me.txtFooter.TabIndex = 21
        '
        'txtFinePrint
        '
        Me.txtFinePrint.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinePrint.Location = New System.Drawing.Point(3, 33)
        Me.txtFinePrint.Multiline = True
        Me.txtFinePrint.Name = "txtFinePrint"
        Me.txtFinePrint.Size = New System.Drawing.Size(526, 292)
        Me.txtFinePrint.TabIndex = 20
        '
        'lblFooter
        '
        Me.lblFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFooter.AutoSize = True
        Me.lblFooter.Location = New System.Drawing.Point(3, 342)
        Me.lblFooter.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Size = New System.Drawing.Size(526, 13)
        Me.lblFooter.TabIndex = 19
        Me.lblFooter.Text = "Footer"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Description"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn1.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Quantity"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = "0"
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn2.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Quantity"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Cost"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = "0.00"
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn3.FillWeight = 40.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cost"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'TaxableGridViewColumn1
        '
        Me.TaxableGridViewColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TaxableGridViewColumn1.DataPropertyName = "IsTaxable"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TaxableGridViewColumn1.DefaultCellStyle = DataGridViewCellStyle9
        Me.TaxableGridViewColumn1.HeaderText = "Taxable"
        Me.TaxableGridViewColumn1.Name = "TaxableGridViewColumn1"
        Me.TaxableGridViewColumn1.ReadOnly = True
        Me.TaxableGridViewColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'InvoiceEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tctlMain)
        Me.Name = "InvoiceEditor"
        Me.Size = New System.Drawing.Size(546, 420)
        Me.tblGeneralInfo.ResumeLayout(False)
        Me.tblGeneralInfo.PerformLayout()
        CType(Me.nudTaxRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.toolsLineItems.ResumeLayout(False)
        Me.toolsLineItems.PerformLayout()
        CType(Me.grdLineItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bindLineItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tctlMain.ResumeLayout(False)
        Me.tpgGeneral.ResumeLayout(False)
        Me.tpgAdditional.ResumeLayout(False)
        Me.tblAdditional.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblGeneralInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblUntaxedAmt As System.Windows.Forms.Label
    Friend WithEvents lblTaxedAmt As System.Windows.Forms.Label
    Friend WithEvents lblTaxRate As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtUntaxedAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxedAmt As System.Windows.Forms.TextBox
    Friend WithEvents nudTaxRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtInvoiceNum As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceNum As System.Windows.Forms.Label
    Friend WithEvents tctlMain As System.Windows.Forms.TabControl
    Friend WithEvents tpgGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpgAdditional As System.Windows.Forms.TabPage
    Friend WithEvents tblAdditional As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ceMain As DorraNex.Common.Controls.ContactEditor
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFinePrint As System.Windows.Forms.Label
    Friend WithEvents txtFooter As System.Windows.Forms.TextBox
    Friend WithEvents lblFooter As System.Windows.Forms.Label
    Friend WithEvents txtFinePrint As System.Windows.Forms.TextBox
    Friend WithEvents lblLineItems As System.Windows.Forms.Label
    Friend WithEvents toolsLineItems As System.Windows.Forms.ToolStrip
    Friend WithEvents toolbtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolbtnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolbtnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdLineItems As System.Windows.Forms.DataGridView
    Friend WithEvents bindLineItems As System.Windows.Forms.BindingSource
    Friend WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxableGridViewColumn1 As DorraNex.Common.Invoicing.Controls.TaxableGridViewColumn
    Friend WithEvents colSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxable As DorraNex.Common.Invoicing.Controls.TaxableGridViewColumn
    Friend WithEvents pteMain As DorraNex.Common.Invoicing.Controls.PaymentTrackingEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
