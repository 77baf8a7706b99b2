Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MasterInvoiceLineItemManagerDialog
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mlimMain = New DorraNex.Common.Invoicing.Controls.MasterInvoiceLineItemManager
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'mlimMain
        '
        Me.mlimMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mlimMain.Location = New System.Drawing.Point(10, 10)
        Me.mlimMain.Name = "mlimMain"
        Me.mlimMain.Size = New System.Drawing.Size(280, 258)
        Me.mlimMain.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(215, 276)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'MasterInvoiceLineItemManagerDialog
        '
        Me.AcceptButton = Me.btnClose
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(300, 309)
        Me.Controls.Add(Me.mlimMain)
        Me.Controls.Add(Me.btnClose)
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.Name = "MasterInvoiceLineItemManagerDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Master Line Items"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mlimMain As DorraNex.Common.Invoicing.Controls.MasterInvoiceLineItemManager
    Friend WithEvents btnClose As System.Windows.Forms.Button

End Class
End Namespace
