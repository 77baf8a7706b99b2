Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceCostEditor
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
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.txtUntaxedTotal = New System.Windows.Forms.TextBox
        Me.lblGrandTotal = New System.Windows.Forms.Label
        Me.lblUntaxedTotal = New System.Windows.Forms.Label
        Me.txtGrandTotal = New System.Windows.Forms.TextBox
        Me.lblTaxRate = New System.Windows.Forms.Label
        Me.txtTaxRate = New System.Windows.Forms.TextBox
        Me.txtPreTaxTotal = New System.Windows.Forms.TextBox
        Me.lblPreTaxTotal = New System.Windows.Forms.Label
        Me.lblInvoiceNumber = New System.Windows.Forms.Label
        Me.txtInvoiceNumber = New System.Windows.Forms.TextBox
        Me.lblReadOnly = New System.Windows.Forms.Label
        Me.DirtyStateManager = New BriroZo.Components.DirtyStateManager
        Me.pteMain = New DorraNex.Common.Invoicing.Controls.PaymentTrackingEditor
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Location = New System.Drawing.Point(26, 5)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(120, 24)
        Me.btnUpdate.TabIndex = 6
        Me.btnUpdate.Text = "Create Invoice..."
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(152, 5)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(120, 24)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Delete Invoice"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblInvoiceNumber, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtInvoiceNumber, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pteMain, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblReadOnly, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(272, 180)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.btnUpdate, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.btnDelete, 1, 0)
        Me.TableLayoutPanel3.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 151)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(272, 29)
        Me.TableLayoutPanel3.TabIndex = 8
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtUntaxedTotal, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblGrandTotal, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblUntaxedTotal, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtGrandTotal, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTaxRate, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtTaxRate, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPreTaxTotal, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPreTaxTotal, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 80)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(272, 46)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'txtUntaxedTotal
        '
        Me.txtUntaxedTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUntaxedTotal.Location = New System.Drawing.Point(136, 21)
        Me.txtUntaxedTotal.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.txtUntaxedTotal.Name = "txtUntaxedTotal"
        Me.txtUntaxedTotal.Size = New System.Drawing.Size(62, 20)
        Me.txtUntaxedTotal.TabIndex = 2
        Me.txtUntaxedTotal.Tag = "Untaxed Total"
        Me.txtUntaxedTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.AutoSize = True
        Me.lblGrandTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGrandTotal.Location = New System.Drawing.Point(206, 6)
        Me.lblGrandTotal.Margin = New System.Windows.Forms.Padding(2, 6, 6, 2)
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Size = New System.Drawing.Size(60, 13)
        Me.lblGrandTotal.TabIndex = 4
        Me.lblGrandTotal.Text = "= Total"
        Me.lblGrandTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUntaxedTotal
        '
        Me.lblUntaxedTotal.AutoSize = True
        Me.lblUntaxedTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUntaxedTotal.Location = New System.Drawing.Point(138, 6)
        Me.lblUntaxedTotal.Margin = New System.Windows.Forms.Padding(2, 6, 6, 2)
        Me.lblUntaxedTotal.Name = "lblUntaxedTotal"
        Me.lblUntaxedTotal.Size = New System.Drawing.Size(60, 13)
        Me.lblUntaxedTotal.TabIndex = 1
        Me.lblUntaxedTotal.Text = "+ Untaxed"
        Me.lblUntaxedTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGrandTotal.Location = New System.Drawing.Point(204, 21)
        Me.txtGrandTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.ReadOnly = True
        Me.txtGrandTotal.Size = New System.Drawing.Size(68, 20)
        Me.txtGrandTotal.TabIndex = 5
        Me.txtGrandTotal.Tag = "Pre-tax Total"
        Me.txtGrandTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTaxRate
        '
        Me.lblTaxRate.AutoSize = True
        Me.lblTaxRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaxRate.Location = New System.Drawing.Point(2, 6)
        Me.lblTaxRate.Margin = New System.Windows.Forms.Padding(2, 6, 6, 2)
        Me.lblTaxRate.Name = "lblTaxRate"
        Me.lblTaxRate.Size = New System.Drawing.Size(60, 13)
        Me.lblTaxRate.TabIndex = 3
        Me.lblTaxRate.Text = "Tax Rate"
        Me.lblTaxRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTaxRate
        '
        Me.txtTaxRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxRate.Location = New System.Drawing.Point(0, 21)
        Me.txtTaxRate.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.txtTaxRate.Name = "txtTaxRate"
        Me.txtTaxRate.Size = New System.Drawing.Size(62, 20)
        Me.txtTaxRate.TabIndex = 4
        Me.txtTaxRate.Tag = "Tax Rate"
        Me.txtTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPreTaxTotal
        '
        Me.txtPreTaxTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPreTaxTotal.Location = New System.Drawing.Point(68, 21)
        Me.txtPreTaxTotal.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.txtPreTaxTotal.Name = "txtPreTaxTotal"
        Me.txtPreTaxTotal.Size = New System.Drawing.Size(62, 20)
        Me.txtPreTaxTotal.TabIndex = 3
        Me.txtPreTaxTotal.Tag = "Pre-tax Total"
        Me.txtPreTaxTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPreTaxTotal
        '
        Me.lblPreTaxTotal.AutoSize = True
        Me.lblPreTaxTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPreTaxTotal.Location = New System.Drawing.Point(70, 6)
        Me.lblPreTaxTotal.Margin = New System.Windows.Forms.Padding(2, 6, 6, 2)
        Me.lblPreTaxTotal.Name = "lblPreTaxTotal"
        Me.lblPreTaxTotal.Size = New System.Drawing.Size(60, 13)
        Me.lblPreTaxTotal.TabIndex = 2
        Me.lblPreTaxTotal.Text = "x Taxed"
        Me.lblPreTaxTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.AutoSize = True
        Me.lblInvoiceNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInvoiceNumber.Location = New System.Drawing.Point(0, 0)
        Me.lblInvoiceNumber.Margin = New System.Windows.Forms.Padding(0, 0, 2, 6)
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Size = New System.Drawing.Size(52, 20)
        Me.lblInvoiceNumber.TabIndex = 0
        Me.lblInvoiceNumber.Text = "Invoice #"
        Me.lblInvoiceNumber.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInvoiceNumber.Location = New System.Drawing.Point(54, 0)
        Me.txtInvoiceNumber.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Size = New System.Drawing.Size(218, 20)
        Me.txtInvoiceNumber.TabIndex = 0
        '
        'lblReadOnly
        '
        Me.lblReadOnly.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReadOnly.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblReadOnly, 2)
        Me.lblReadOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReadOnly.Location = New System.Drawing.Point(3, 129)
        Me.lblReadOnly.Margin = New System.Windows.Forms.Padding(3)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Size = New System.Drawing.Size(266, 14)
        Me.lblReadOnly.TabIndex = 9
        Me.lblReadOnly.Text = "(This fields are read-only. Use the 'Edit Invoice' button.)"
        '
        'pteMain
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.pteMain, 2)
        Me.pteMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pteMain.Location = New System.Drawing.Point(3, 29)
        Me.pteMain.Name = "pteMain"
        Me.pteMain.ReadOnly = False
        Me.pteMain.Size = New System.Drawing.Size(266, 48)
        Me.pteMain.TabIndex = 1
        Me.pteMain.TrackingEnabled = False
        '
        'InvoiceCostEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "InvoiceCostEditor"
        Me.Size = New System.Drawing.Size(272, 180)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents lblPreTaxTotal As System.Windows.Forms.Label
    Friend WithEvents lblTaxRate As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents pteMain As PaymentTrackingEditor
    Friend WithEvents lblUntaxedTotal As System.Windows.Forms.Label
    Friend WithEvents txtUntaxedTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtPreTaxTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxRate As System.Windows.Forms.TextBox
    Public WithEvents DirtyStateManager As BriroZo.Components.DirtyStateManager
    Friend WithEvents lblGrandTotal As System.Windows.Forms.Label
    Friend WithEvents txtGrandTotal As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblReadOnly As System.Windows.Forms.Label

End Class
End Namespace
