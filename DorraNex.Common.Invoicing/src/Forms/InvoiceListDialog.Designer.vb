Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InvoiceListDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.grpInvoices = New System.Windows.Forms.GroupBox
        Me.ilMain = New DorraNex.Common.Invoicing.Controls.InvoiceList
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnLineItems = New System.Windows.Forms.Button
        Me.grpInvoices.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpInvoices
        '
        Me.grpInvoices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInvoices.Controls.Add(Me.ilMain)
        Me.grpInvoices.Location = New System.Drawing.Point(12, 12)
        Me.grpInvoices.Name = "grpInvoices"
        Me.grpInvoices.Padding = New System.Windows.Forms.Padding(8)
        Me.grpInvoices.Size = New System.Drawing.Size(448, 232)
        Me.grpInvoices.TabIndex = 0
        Me.grpInvoices.TabStop = False
        Me.grpInvoices.Text = "Invoices"
        '
        'ilMain
        '
        Me.ilMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ilMain.Invoices = Nothing
        Me.ilMain.Location = New System.Drawing.Point(8, 21)
        Me.ilMain.Name = "ilMain"
        Me.ilMain.Size = New System.Drawing.Size(432, 203)
        Me.ilMain.TabIndex = 0
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(208, 250)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(80, 24)
        Me.btnPreview.TabIndex = 1
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(294, 250)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 24)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(380, 250)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnLineItems
        '
        Me.btnLineItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLineItems.Location = New System.Drawing.Point(12, 250)
        Me.btnLineItems.Name = "btnLineItems"
        Me.btnLineItems.Size = New System.Drawing.Size(120, 24)
        Me.btnLineItems.TabIndex = 4
        Me.btnLineItems.Text = "Master Line Items..."
        Me.btnLineItems.UseVisualStyleBackColor = True
        '
        'InvoiceListDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 312)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnLineItems)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.grpInvoices)
        Me.MinimumSize = New System.Drawing.Size(320, 320)
        Me.Name = "InvoiceListDialog"
        Me.Text = "Invoice List"
        Me.grpInvoices.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpInvoices As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ilMain As DorraNex.Common.Invoicing.Controls.InvoiceList
    Friend WithEvents btnLineItems As System.Windows.Forms.Button
End Class
End Namespace
